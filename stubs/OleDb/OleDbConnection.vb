' Stands in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not have: an
' OleDbConnection opens the .mdb named by "Data Source=" in the Jet connection string as a SQLite
' file through Mono.Data.Sqlite. Only the members DorteVia calls are here.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly connectionText As String
        Friend Sqlite As SqliteConnection
        Friend FilePath As String

        Public Sub New(ByVal connectionString As String)
            connectionText = connectionString
        End Sub

        ''' <summary>The database path as the connection string gives it.</summary>
        Public ReadOnly Property DataSource As String
            Get
                Dim m = Regex.Match(connectionText, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                Return m.Groups(1).Value.Trim()
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        Public Sub Open()
            FilePath = FindFile(DataSource)
            Sqlite = New SqliteConnection("Data Source=" & FilePath & ";FailIfMissing=True")
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Sqlite IsNot Nothing Then Sqlite.Dispose()
            Sqlite = Nothing
        End Sub

        ''' <summary>
        ''' Finds an existing file as Jet on Windows would: backslashes or slashes, and any letter
        ''' case in each folder and file name. A missing file fails as Jet fails; none is created.
        ''' </summary>
        Friend Shared Function FindFile(ByVal jetPath As String) As String
            Dim full = Path.GetFullPath(jetPath.Replace("\"c, Path.DirectorySeparatorChar))
            If File.Exists(full) Then Return full
            Dim found = Path.GetPathRoot(full)
            For Each part In full.Substring(found.Length).Split(Path.DirectorySeparatorChar)
                If part = "" Then Continue For
                Dim folder = found
                found = If(Directory.Exists(folder), Directory.GetFileSystemEntries(folder).FirstOrDefault(Function(entry) String.Equals(Path.GetFileName(entry), part, StringComparison.OrdinalIgnoreCase)), Nothing)
                If found Is Nothing Then Exit For
            Next
            If found Is Nothing OrElse Not File.Exists(found) Then Throw New FileNotFoundException("Could not find file '" & jetPath & "'.")
            Return found
        End Function

    End Class

End Namespace
