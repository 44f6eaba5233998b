Public Class Smoke
    <Fact>
    Public Sub FormOpens()
        Dim f As New ReadWriteConfiguration.frmMain()
        f.Show()
        Assert.True(f.Visible)
        f.Close()
    End Sub
End Class
