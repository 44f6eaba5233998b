' Stands in for Microsoft.VisualBasic's Shell where a program runs a Windows batch file and this
' machine has no Windows command interpreter (Mono's Shell then throws FileNotFoundException).
' Compiled into DorteVia, where frmInternet's Shell call binds to it: it carries out the batch
' file's lines as the command interpreter would for the commands those files hold. "copy" copies
' over the target, and a missing source gets the interpreter's message; Rem and pause do nothing.
Imports System.IO
Imports System.Text.RegularExpressions

Module CommandShell

    ''' <summary>Runs the batch file to its end; returns 0, as Shell does for a program that has ended.</summary>
    Public Function Shell(ByVal PathName As String, ByVal Style As AppWinStyle, ByVal Wait As Boolean, ByVal Timeout As Integer) As Integer
        For Each line In File.ReadAllLines(PathName)
            Dim copy = Regex.Match(line, "^\s*copy\s+""([^""]*)""\s+""([^""]*)""\s*$", RegexOptions.IgnoreCase)
            If Not copy.Success Then Continue For
            If File.Exists(copy.Groups(1).Value) Then
                File.Copy(copy.Groups(1).Value, copy.Groups(2).Value, True)
                Console.WriteLine("        1 file(s) copied.")
            Else
                Console.WriteLine("The system cannot find the file specified.")
                Console.WriteLine("        0 file(s) copied.")
            End If
        Next
        Return 0
    End Function
End Module
