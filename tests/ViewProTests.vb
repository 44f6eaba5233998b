Imports AxVIEWPR32Lib
Imports VIEWPR32Lib

Public Class ViewProTests
    <Fact>
    Public Sub PrintsTheTicketsTextItems()
        ' The control is used without a host form. Printing writes its output as text to the
        ' console.
        Dim vp As New AxViewPro()
        vp.StartDoc()
        vp.FontName = enumFontName.FontCustom
        vp.SetCustomFontName("Arial")
        vp.FontSize = 12
        ' Assigning CalcTextWidth measures the string into ObjectWidth, so the longer string must
        ' measure wider.
        vp.CalcTextWidth = "AA"
        Dim narrow As Integer = vp.ObjectWidth
        vp.CalcTextWidth = "AA 101"
        Assert.True(vp.ObjectWidth > narrow AndAlso narrow > 0)
        ' Centers the text on x=2000 twips by subtracting half its width. The expected line reads
        ' CurrentX back rather than recomputing it.
        vp.CurrentX = 2000 - vp.ObjectWidth / 2
        vp.CurrentY = 720
        vp.Text = "AA 101"
        vp.EndDoc()
        Dim out As New IO.StringWriter(), stdout As IO.TextWriter = Console.Out
        ' Console output is captured in a StringWriter. Finally restores it even if printing
        ' throws.
        Console.SetOut(out)
        Try
            vp.Action = enumAction.Print
        Finally
            Console.SetOut(stdout)
        End Try
        Assert.Equal("ViewPro print page 1 of 1" & Environment.NewLine & _
            "  text x=" & vp.CurrentX & " y=720 font=""Arial"" 12pt: AA 101" & Environment.NewLine, out.ToString())
    End Sub

    <Fact>
    Public Sub ControlErrorReachesTheHandler()
        Dim vp As New AxViewPro(), sender As Object = Nothing, got As _DViewProEvents_ErrorEvent = Nothing
        AddHandler vp.Error, Sub(s, e)
                                 sender = s
                                 got = e
                             End Sub
        ' Raises Error through the multicaster's event interface. The wrapper must pass itself as
        ' sender and the number as a Short.
        CType(New AxViewProEventMulticaster(vp), _DViewProEvents).Error(5, "x")
        Assert.Same(vp, sender)
        Assert.Equal(CShort(5), got.number)
        Assert.Equal("x", got.description)
    End Sub
End Class
