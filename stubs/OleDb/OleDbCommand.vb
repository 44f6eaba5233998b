' Stands in for the Jet OLE DB provider: an OleDbCommand runs its Jet SQL on the connection's
' SQLite file. Jet's own forms are turned into SQLite's first (see Translate); values always travel
' as parameters, bound in order like Jet's "?" marks.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        LongVarBinary = 205
    End Enum

    ''' <summary>A value for the next "?" of the command; Jet binds by position, not by name.</summary>
    Public Class OleDbParameter
        Friend ReadOnly Value As Object

        Public Sub New(ByVal name As String, ByVal dataType As OleDbType, ByVal size As Integer, ByVal direction As ParameterDirection, ByVal precision As Byte, ByVal scale As Byte, ByVal sourceColumn As String, ByVal sourceVersion As DataRowVersion, ByVal sourceColumnNullMapping As Boolean, ByVal value As Object)
            Me.New(value)
        End Sub

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function Add(ByVal value As OleDbParameter) As OleDbParameter
            Items.Add(value)
            Return value
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Return Add(New OleDbParameter(value))
        End Function

        Public Sub Clear()
            Items.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        ' SELECT * INTO [new] FROM [old], or into [DATABASE=<file>;].[new] in another file.
        Private Shared ReadOnly SelectInto As New Regex("^\s*SELECT\s+\*\s+INTO\s+(?:\[DATABASE=(?<file>[^;\]]*);?\]\s*\.\s*)?(?<new>\[[^\]]+\]|[^\s\[]+)\s+FROM\s+(?<old>\[[^\]]+\]|[^\s;]+)\s*;?\s*$", RegexOptions.IgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim into = SelectInto.Match(CommandText)
            If into.Success Then Return CopyTable(into.Groups("file").Value, into.Groups("old").Value.Trim("["c, "]"c), into.Groups("new").Value.Trim("["c, "]"c))
            Using command = ForSqlite()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The SQLite command for this Jet statement, with the parameters in order.</summary>
        Friend Function ForSqlite() As SqliteCommand
            Dim command As New SqliteCommand(Translate(CommandText), Connection.Sqlite)
            For Each parameter In Parameters.Items
                command.Parameters.Add(New SqliteParameter With {.Value = If(parameter.Value, DBNull.Value)})
            Next
            Return command
        End Function

        ''' <summary>
        ''' Jet's SELECT INTO: a new table with the old one's definition (keys, autonumbers, types),
        ''' holding its rows, in this file or in the existing file named by [DATABASE=...].
        ''' </summary>
        Private Function CopyTable(ByVal file As String, ByVal oldName As String, ByVal newName As String) As Integer
            Dim target = "main"
            If file <> "" AndAlso OleDbConnection.FindFile(file) <> Connection.FilePath Then
                target = "jetTarget"
                Run("ATTACH DATABASE ? AS jetTarget", OleDbConnection.FindFile(file))
            End If
            Try
                Dim definition As String
                Using command As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='table' AND name=? COLLATE NOCASE", Connection.Sqlite)
                    command.Parameters.Add(New SqliteParameter With {.Value = oldName})
                    definition = TryCast(command.ExecuteScalar(), String)
                End Using
                If definition Is Nothing Then Throw New DataException("no such table: " & oldName)
                Dim head = Regex.Match(definition, "^CREATE\s+TABLE\s+(""[^""]*""|\[[^\]]*\]|`[^`]*`|[^\s(]+)\s*", RegexOptions.IgnoreCase)
                Dim newTable = target & ".""" & newName.Replace("""", """""") & """"
                Run("CREATE TABLE " & newTable & " " & definition.Substring(head.Length))
                Return Run("INSERT INTO " & newTable & " SELECT * FROM main.""" & oldName.Replace("""", """""") & """")
            Finally
                If target <> "main" Then Run("DETACH DATABASE jetTarget")
            End Try
        End Function

        Private Function Run(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
            Using command As New SqliteCommand(sql, Connection.Sqlite)
                For Each value In values
                    command.Parameters.Add(New SqliteParameter With {.Value = value})
                Next
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Turns Jet SQL into SQLite's: #m/d/y# dates become the text Mono.Data.Sqlite stores for a
        ''' DateTime, UCase$/UCase become UPPER and DELETE * FROM becomes DELETE FROM. String
        ''' literals and [names] pass through untouched.
        ''' </summary>
        Friend Shared Function Translate(ByVal jet As String) As String
            Dim result As New StringBuilder
            Dim plain As New StringBuilder
            Dim i = 0
            While i < jet.Length
                Dim opener = jet(i)
                If opener <> "'"c AndAlso opener <> "["c AndAlso opener <> "#"c Then
                    plain.Append(opener)
                    i += 1
                    Continue While
                End If
                Dim closer = jet.IndexOf(If(opener = "["c, "]"c, opener), i + 1)
                While opener = "'"c AndAlso closer > 0 AndAlso closer + 1 < jet.Length AndAlso jet(closer + 1) = "'"c
                    closer = jet.IndexOf("'"c, closer + 2)
                End While
                If closer < 0 Then closer = jet.Length - 1
                Dim token = jet.Substring(i, closer - i + 1)
                If opener = "#"c Then
                    token = "'" & Date.Parse(token.Trim("#"c), New CultureInfo("en-US")).ToString("yyyy-MM-dd HH:mm:ss.FFFFFFF", CultureInfo.InvariantCulture) & "'"
                End If
                result.Append(JetWords(plain.ToString())).Append(token)
                plain.Clear()
                i = closer + 1
            End While
            Return result.Append(JetWords(plain.ToString())).ToString()
        End Function

        Private Shared Function JetWords(ByVal text As String) As String
            text = Regex.Replace(text, "\bUCase\$?\s*\(", "UPPER(", RegexOptions.IgnoreCase)
            Return Regex.Replace(text, "\bDELETE\s+\*\s+FROM\b", "DELETE FROM", RegexOptions.IgnoreCase)
        End Function

    End Class

End Namespace
