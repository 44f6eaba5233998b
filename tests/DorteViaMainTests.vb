Imports System.IO
Imports DorteVia

''' <summary>DorteVia's File, Renew, About and Help jobs, through frmMain's menus and the forms they open.</summary>
Public Class DorteViaMainTests
    Implements IClassFixture(Of DorteViaData)

    Private ReadOnly data As DorteViaData
    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own main window.
    ''' </summary>
    Private ReadOnly window As New frmMain()

    Public Sub New(ByVal data As DorteViaData)
        Me.data = data
        ' Init runs again for each test, since the Exit test closes the databases that later tests
        ' use.
        Init()
        frmMain.Form = window
        ' Reset so that a project opened by an earlier test does not carry over.
        thisProject = "NO OPEN PROJECT"
    End Sub

    Private Function StoredKey() As Object
        ' RenewalKey of the first row in TheKey.
        Return theDBClass.getDataset(0, "TheKey", "").Tables(0).Rows(0)("RenewalKey")
    End Function

    <Fact>
    Public Sub MasterUserLogsInWithTheRightPasswordAndLogsOut()
        Dim login As New frmLoginAdmin()
        login.Show()
        login.nameBox.Text = "masteruser"
        login.PWordText.Text = "master_password_placeholder"
        Assert.Equal(("Sorry", "Sorry, Incorrect Username or Password..."), Dialogs.Run(Sub() login.OKButn.PerformClick()).Single())
        ' The same password in different case was refused above, so the password is compared
        ' case-sensitively while the name is typed in lower case.
        login.PWordText.Text = "MASTER_PASSWORD_PLACEHOLDER"
        Assert.Empty(Dialogs.Run(Sub() login.OKButn.PerformClick()))
        Assert.True(login.IsDisposed)
        ' Newest first by Timestamp, so row 0 is this login.
        Dim logged = theDBClass.getGlbDataset("MT_DBases\Transactions.mdb", "SELECT * FROM [Transactions] ORDER BY [Timestamp] DESC").Tables(0).Rows(0)
        Assert.Equal("LogIn ADMIN masteruser", String.Join(" ", logged("TransType"), logged("LoginLevel"), logged("LoginName")))
        Assert.Equal("LogOut!", window.mnuLogin.Text)
        Assert.True(window.mnuNewProject.Enabled AndAlso window.mnuPlan.Enabled AndAlso window.mnuDB.Enabled)

        Dim child As New Form With {.MdiParent = window}
        child.Show()
        ' Logging out closes open MDI children and disables the project menus again.
        window.mnuLogin.PerformClick()
        Assert.True(child.IsDisposed)
        Assert.Equal("Login...", window.mnuLogin.Text)
        Assert.False(window.mnuNewProject.Enabled OrElse window.mnuPlan.Enabled OrElse window.mnuDB.Enabled)
    End Sub

    <Fact>
    Public Sub NewProjectRefusesBadNamesThenCopiesMT_ProjectWithoutSEAT_PLAN()
        ' Replies in order: OK to the opening notice, then a name per prompt; "Spring_Arc" is
        ' refused for "_arc" and "Spring.2026" for the period, each refusal answered OK, before
        ' "Spring 2026" is accepted.
        Dim said = Dialogs.Run(Sub() window.mnuNewProject.PerformClick(), "OK", "Spring_Arc", "OK", "Spring.2026", "OK", "Spring 2026")
        Assert.Equal({"Important !", "New Project", "Sorry", "New Project", "Sorry", "New Project", "A New Project Created!"}, said.Select(Function(s) s.Caption))
        Assert.Equal("You may not use the string '_arc' in the project name", said(2).Text)
        Assert.StartsWith("Please do not use any of these", said(4).Text)
        Assert.True(File.Exists(Path.Combine(data.Folder, "Projects", "Spring 2026.mdb")))
        ' The DELETE fails, showing the new project has no SEAT_PLAN table.
        Assert.False(theDBClass.doExecute("Projects\Spring 2026.mdb", "DELETE FROM SEAT_PLAN"))
        Assert.Equal("Spring 2026", thisProject)
        Assert.True(window.mnuperProject.Enabled AndAlso window.mnuOpenProject.Enabled)
    End Sub

    <Fact>
    Public Sub OpenProjectListsTheProjectsAndOpensThePickedOne()
        ' The file is placed straight in Projects, where the pick list finds it.
        File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), Path.Combine(data.Folder, "Projects", "Fall 2026.mdb"))
        Dim pick As New frmPickProject()
        pick.Show()
        pick.ListBox1.SelectedItem = "Fall 2026"
        Assert.Empty(Dialogs.Run(Sub() pick.OKButn.PerformClick()))
        Assert.Equal("Ticket Selling Software - Fall 2026", window.Text)
        Assert.Equal("Fall 2026", thisProject)
        Assert.EndsWith("Fall 2026.mdb", theDBClass.ProjectDBConn.DataSource)
        Assert.Equal(ConnectionState.Open, theDBClass.ProjectDBConn.State)
    End Sub

    <Fact>
    Public Sub ExitSaysGoodbyeAndClosesTheDatabases()
        ' Exit clears frmMain.Form, disposes the window and closes the customer connection.
        Assert.Equal(("ZALVINIA is closing!", "Goodbye!"), Dialogs.Run(Sub() window.mnuExit.PerformClick()).Single())
        Assert.Null(frmMain.Form)
        Assert.True(window.IsDisposed)
        Assert.Equal(ConnectionState.Closed, theDBClass.CustomerDBConn.State)
    End Sub

    <Fact>
    Public Sub RenewShowsTheStoredKeyAndAJunkKeyOnlyEarnsAGraceKey()
        ' Known values are written first, so the form's fields can be checked against them.
        theDBClass.doCustomerExecute("UPDATE TheKey SET AccessCode='code', RenewalKey='stored'")
        Dim renew As New frmRenewal()
        Dialogs.Run(Sub() renew.Show())
        Assert.Equal({"code", "stored"}, {renew.AccessText.Text, renew.RenewText.Text})
        renew.RenewText.Text = "junk"
        ' Restore puts the stored key back in the text box.
        renew.RestoreButn.PerformClick()
        Assert.Equal("stored", renew.RenewText.Text)
        renew.RenewText.Text = "junk"
        ' Leaving with a changed key asks first; Yes stores "junk".
        Assert.StartsWith("The Renewal Key has been modified...", Dialogs.Run(Sub() renew.ExitButn.PerformClick(), "Yes").Single().Text)
        Assert.Equal("junk", StoredKey())

        ' Checking a junk key reports it as corrupted, sets TSSFREE to 0 and stores a different
        ' key in its place.
        Assert.StartsWith("Your renewal key appears to be corrupted!", Dialogs.Run(AddressOf validOperations).Single().Text)
        Assert.Equal(0, TSSFREE)
        Assert.NotEqual("junk", StoredKey())
    End Sub

    <Fact>
    Public Sub AboutShowsTheSplashUntilItLeavesOrIsClicked()
        Dim watch = Stopwatch.StartNew()
        window.mnuAbout.PerformClick()
        ' About blocks while the splash shows and returns only once it has gone.
        Assert.InRange(watch.ElapsedMilliseconds, 3000, 10000)
        Dim splash As New FrmSplash()
        splash.Show()
        Assert.StartsWith("Version ", splash.RevLabel.Text)
        ' Clicking the label closes the splash at once.
        Dialogs.Raise(splash.Label1, "Click", EventArgs.Empty)
        Assert.True(splash.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpOpensTheShippedPdfsAndSaysWhenOneIsMissing()
        Assert.DoesNotContain(Dialogs.Run(Sub() window.MenuItem9.PerformClick()), Function(s) s.Text.Contains("could not be found"))
        File.Delete(Path.Combine(data.Folder, "Documents", "ZALVINIA_Admin.pdf"))
        ' Built from driveMap, so the message names the same path the program looked for.
        Dim missing = driveMap & "\Documents\ZALVINIA_Admin.pdf"
        Assert.Equal(("Sorry", "The file (" & missing & ") could not be found"), Dialogs.Run(Sub() window.mnuAdminGuidePDF.PerformClick()).Single())
    End Sub
End Class
