Imports DorteVia

''' <summary>DorteVia's start on the shipped data: Customer.mdb holds a TheKey row with no key in it.</summary>
Public Class DorteViaStartTests
    Implements IClassFixture(Of DorteViaData)

    ''' <summary>
    ''' Takes the shared fixture only so xUnit builds the shipped data before this test runs;
    ''' nothing is kept from it.
    ''' </summary>
    Public Sub New(ByVal data As DorteViaData)
    End Sub

    <Fact>
    Public Sub StartIssuesAGraceKeyAndLeavesTheLicensedMenusOff()
        Dim window As New frmMain()
        ' Dialogs.Run collects every message box raised while the main window shows, so the single
        ' warning proves that the empty key row leads to exactly one message.
        Dim said = Dialogs.Run(Sub() window.Show())
        Assert.Equal("Warning!", said.Single().Caption)
        Assert.StartsWith("Your renewal key appears to be corrupted!", said.Single().Text)
        Assert.Equal("ZALVINIA Administrator - No Project", window.Text)
        Assert.True(window.Enabled)
        Assert.Equal(0, TSSFREE)
        Assert.False(window.mnuCoupons.Enabled OrElse window.mnuServiceCharge.Enabled OrElse window.mnuInt1.Enabled)
        Assert.False(window.mnuNewProject.Enabled OrElse window.mnuDB.Enabled)
        Assert.True(window.mnuLogin.Enabled AndAlso window.mnuRenew.Enabled)
        Dim renew As New frmRenewal()
        renew.Show()
        ' The grace key runs fifteen days from today. For example, a start on a Monday shows the
        ' Tuesday two weeks later.
        Assert.Equal({"Temporary Grace Period Key", CStr(Today.AddDays(15))}, {renew.StatusText.Text, renew.ExpiresText.Text})
        renew.Dispose()

        Dim again As New frmMain()
        ' The second start finds the grace key issued by the first, so its one message is the
        ' grace-period notice and not the corrupted-key warning.
        said = Dialogs.Run(Sub() again.Show())
        Assert.StartsWith("You are operating under a grace period (temporary) key.", said.Single().Text)
        again.Dispose()
        window.Dispose()
    End Sub
End Class
