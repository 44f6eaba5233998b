' Stands in for the Jet OLE DB provider: the data adapter fills DataSets from the connection's
' SQLite file (column types as the schema declares them: DateTime, Boolean, Decimal ...), and with
' a command builder writes the rows a DataSet adds back to the table it was filled from.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public SelectCommand As OleDbCommand
        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return WithConnection(Function(adapter) adapter.Fill(dataSet, srcTable))
        End Function

        ''' <summary>Writes the table's changed rows, in one transaction, through the builder's commands.</summary>
        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            If Builder Is Nothing Then Throw New InvalidOperationException("Update requires a valid InsertCommand when passed DataRow collection with new rows.")
            Return WithConnection(
                Function(adapter)
                    Using commands As New SqliteCommandBuilder(adapter), transaction = SelectCommand.Connection.Sqlite.BeginTransaction()
                        Dim rows = adapter.Update(dataSet, srcTable)
                        transaction.Commit()
                        Return rows
                    End Using
                End Function)
        End Function

        ''' <summary>As ADO.NET adapters do, opens a closed connection for the work and closes it after.</summary>
        Private Function WithConnection(ByVal work As Func(Of SqliteDataAdapter, Integer)) As Integer
            Dim connection = SelectCommand.Connection
            Dim wasClosed = connection.State <> ConnectionState.Open
            If wasClosed Then connection.Open()
            Try
                Using command = SelectCommand.ForSqlite(), adapter As New SqliteDataAdapter(command)
                    Return work(adapter)
                End Using
            Finally
                If wasClosed Then connection.Close()
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

    ''' <summary>Lets its adapter's Update write rows (INSERT, UPDATE, DELETE made from the SELECT).</summary>
    Public Class OleDbCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            adapter.Builder = Me
        End Sub

    End Class

End Namespace
