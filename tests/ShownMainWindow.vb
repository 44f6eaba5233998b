Imports System.IO
Imports DorteVia

''' <summary>
''' Base of test classes that run DorteVia's MDI forms: a fresh <see cref="DorteViaData"/> per test and one main
''' window shown once (splash, grace key answered), since MDI children load only in a shown main window.
''' </summary>
Public MustInherit Class ShownMainWindow
    Implements IDisposable

    Protected ReadOnly data As New DorteViaData()
    Protected Shared window As frmMain
    Protected said As List(Of (Caption As String, Text As String))

    Protected Sub New()
        If window Is Nothing Then
            window = New frmMain()
            Dialogs.Run(Sub() window.Show())
        End If
        frmMain.Form = window
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        data.Dispose()
    End Sub

    ''' <summary>Runs the action as <see cref="Dialogs.Run"/> does (boxes into <see cref="said"/>) and returns what it wrote to stdout (the ViewPro stand-in's pages).</summary>
    Protected Function Printed(ByVal action As Action, ByVal ParamArray replies As String()) As String
        Dim out As New StringWriter(), stdout = Console.Out
        Console.SetOut(out)
        Try
            said = Dialogs.Run(action, replies)
        Finally
            Console.SetOut(stdout)
        End Try
        Return out.ToString()
    End Function
End Class
