Imports System.IO
Imports DorteVia

''' <summary>
''' DorteVia's database tools through their forms' handlers: users and a stored user's login, the transaction
''' log, coupons, service charges, the media matrix, card connection info, temp holds and the archive jobs.
''' Forms behind the licence (disabled under the grace key) are opened directly.
''' </summary>
Public Class DatabaseToolsTests
    Implements IClassFixture(Of DorteViaData)

    ''' <summary>
    ''' Prefix of the refusal the user form shows for a forbidden character; the form appends the
    ''' field's name (USERNAME, PASSWORD or CONFIRMATION), so the expected texts below are Bad &amp;
    ''' that name.
    ''' </summary>
    Private Const Bad = "Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the "
    ''' <summary>
    ''' The class fixture shared by every test here; its Folder is the temp copy that all relative
    ''' database paths and new folders resolve against.
    ''' </summary>
    Private ReadOnly data As DorteViaData
    Private ReadOnly window As New frmMain()

    Public Sub New(ByVal data As DorteViaData)
        Me.data = data
        ' Forms opened by the tests reach the main window through frmMain.Form, so the menu checks
        ' on window (mnuLogin, MenuItem1) look at the form they update.
        frmMain.Form = window
    End Sub

    ''' <summary>A new project (a copy of MT_Project.mdb), opened as New Project and Open Project leave it.</summary>
    Private Function OpenProject(ByVal name As String) As String
        ' File.Copy throws if the file already exists, and all tests share one fixture folder, so
        ' every test opens a project under its own name.
        Dim file = Path.Combine(data.Folder, "Projects", name & ".mdb")
        IO.File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), file)
        thisProject = name
        ' Both thisProject and a live project connection are set, as the forms under test expect
        ' of an opened project.
        Assert.True(theDBClass.ProjectDBConnect(name & ".mdb"))
        Return file
    End Function

    ''' <summary>
    ''' A project with the show Hamlet as frmShows and frmAssignPR leave one: theShows row Hamlet_1, [Hamlet] with
    ''' performances 1 and 2, their seat charts (A1 and A3 on temp hold), price-model tables and one sale.
    ''' </summary>
    Private Function MakeProject(ByVal name As String) As String
        Dim file = OpenProject(name)
        ' Each entry is "source target": the first word names a template table and the second the
        ' new table, so "SC_Show_0 SC_Hamlet_2" copies SC_Show_0 into SC_Hamlet_2 within the same
        ' project file.
        For Each copy In {"MT_Show Hamlet", "SC_Show_0 SC_Hamlet_0", "SC_Show_0 SC_Hamlet_1", "SC_Show_0 SC_Hamlet_2", "PriceModels PriceModels_Hamlet", "PrModelCategoryNames PrModelCategoryNames_Hamlet"}
            Assert.True(theDBClass.copyTableAndDataToNew("Projects\" & name & ".mdb", copy.Split(" "c)(0), file, copy.Split(" "c)(1)))
        Next
        ' The statements run in order: SC_Hamlet_2 is filled from SC_Hamlet_1, so the seat rows
        ' must come first, leaving both charts with A1 and A3 at PurchCategory -9 and A2 at 0,
        ' plus one 25.00 sale of A2.
        For Each statement In {"INSERT INTO theShows (theShows, ShowTicketName, ShowTicketTemplateID, GoesOnSale, useALWAYSFEE) VALUES ('Hamlet_1', 'HAMLET', 1, #1/1/2027#, False)",
                         "INSERT INTO [Hamlet] (Performances) VALUES (#3/1/2027 19:30#), (#3/2/2027 14:00#)",
                         "INSERT INTO SC_Hamlet_1 (KnownAs, PurchCategory) VALUES ('A1', -9), ('A2', 0), ('A3', -9)",
                         "INSERT INTO SC_Hamlet_2 SELECT * FROM SC_Hamlet_1",
                         "INSERT INTO Financials (Show, Seat, CustomerID, Timestamp, PurchCategory, AmountThisSeat, DiscountAmt, TotalForSale) VALUES ('Hamlet', 'A2', 1, #12/1/2026#, 1, 25, 0, 25)"}
            ' doProjectExecute reports a failed statement as False, which fails the test here
            ' rather than later.
            Assert.True(theDBClass.doProjectExecute(statement))
        Next
        Return file
    End Function

    Private Function NewFolder(ByVal name As String) As String
        ' CreateDirectory returns an existing folder without error; FullName gives the absolute
        ' path used to answer file and folder dialogs.
        Return Directory.CreateDirectory(Path.Combine(data.Folder, name)).FullName
    End Function

    Private Function Rows(ByVal db As String, ByVal sql As String) As String()
        Dim ds = theDBClass.getGlbDataset(db, sql)
        ' A failed query gives Nothing and so an empty array, which means Assert.Empty also passes
        ' when the table is gone.
        If ds Is Nothing Then Return {}
        ' Each row becomes its values joined by single spaces, e.g. the ServiceCharges row ALWAYS,
        ' 0, 1, False becomes "ALWAYS 0 1 False"; a null value becomes an empty string.
        Return ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    ''' <summary>
    ''' Level1 and Level2 are set as opposite choices; other boxes keep their state, so a tick made
    ''' before a call is saved with that user.
    ''' </summary>
    Private Sub AddUser(ByVal upl As frmUPL, ByVal name As String, ByVal admin As Boolean)
        upl.UText.Text = name
        upl.PText.Text = "Secret7"
        upl.PCText.Text = "Secret7"
        upl.Level1.Checked = admin
        upl.Level2.Checked = Not admin
        ' The Click handler is raised by reflection, so it runs even while AddNewButn is disabled;
        ' a valid add must raise no box at all.
        Assert.Empty(Dialogs.Run(Sub() Dialogs.Raise(upl.AddNewButn, "Click", EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub UsersAreCheckedAddedModifiedAndDeletedButNotTheLast()
        ' Other tests add users to the same customer database, so the table is emptied first to
        ' make the list below exact.
        theDBClass.doCustomerExecute("DELETE FROM ZALVINIA_Users")
        Dim upl As New frmUPL()
        upl.Show()
        Assert.False(upl.AddNewButn.Enabled)
        Dim said As New List(Of String)
        ' Each entry is "user|password|confirmation"; in order they trip the checks for an empty
        ' name, a period in the name, an empty password, a semicolon in it, an empty confirmation,
        ' a "!" in it, and a mismatch, each raising exactly one box.
        For Each entry In {"||", "a.b||", "ann||", "ann|p;w|", "ann|pw|", "ann|pw|p!w", "ann|pw|px"}
            Dim typed = entry.Split("|"c)
            upl.UText.Text = typed(0)
            upl.PText.Text = typed(1)
            upl.PCText.Text = typed(2)
            said.Add(Dialogs.Run(Sub() Dialogs.Raise(upl.AddNewButn, "Click", EventArgs.Empty)).Single().Text)
        Next
        Assert.Equal({"Please enter a username...", Bad & "USERNAME", "Please enter a password...", Bad & "PASSWORD",
                      "Please confirm the password...", Bad & "CONFIRMATION", "The Password and Confirmation do not agree"}, said)

        AddUser(upl, "Ann", True)
        ' Ticked between the two adds, so it is saved with Bob only and read back after Modify.
        upl.CheckBox3.Checked = True
        AddUser(upl, "Bob", False)
        Assert.Equal({"Ann", "Bob"}, upl.UserList.Items.Cast(Of String))
        upl.UserList.SelectedItem = "Bob"
        ' Modify loads the selected user into the fields, including the password in both boxes.
        upl.ModifyButn.PerformClick()
        Assert.Equal({"Bob", "Secret7", "Secret7"}, {upl.UText.Text, upl.PText.Text, upl.PCText.Text})
        Assert.True(upl.Level2.Checked AndAlso upl.CheckBox3.Checked AndAlso Not upl.CheckBox1.Checked)
        upl.CheckBox3.Checked = False
        upl.CheckBox12.Checked = True
        upl.Level1.Checked = True
        upl.UpdateButn.PerformClick()
        ' The expected row has ADMIN and all twelve flags T even though CheckBox3 was cleared just
        ' before the update.
        Assert.Equal("ADMIN T|T|T|T|T|T|T|T|T|T|T|T", Rows("MT_DBases\Customer.mdb", "SELECT Level, AccessRights FROM ZALVINIA_Users WHERE Username='Bob'").Single())

        upl.UserList.SelectedItem = "Ann"
        ' Answering Yes lets the delete go ahead, leaving Bob as the only user.
        Assert.Equal("Are You Sure?", Dialogs.Run(Sub() upl.DeleteButn.PerformClick(), "Yes").Single().Caption)
        upl.UserList.SelectedItem = "Bob"
        ' Removing the only remaining user is refused with a single box and no confirmation.
        Assert.Equal("You may not remove the last 'USER.'", Dialogs.Run(Sub() upl.DeleteButn.PerformClick()).Single().Text)
        Assert.Equal({"Bob"}, upl.UserList.Items.Cast(Of String))
        upl.ExitButn.PerformClick()
        Assert.True(upl.IsDisposed)
    End Sub

    <Fact>
    Public Sub AStoredAdministratorLogsInAndTheTransactionLogShowsIt()
        Dim upl As New frmUPL()
        upl.Show()
        ' The users are not cleared first; these names differ from the ones the other user test
        ' adds.
        AddUser(upl, "Boss", True)
        AddUser(upl, "Clerk", False)
        Dim login As New frmLoginAdmin()
        login.Show()
        ' The name is typed in lower case, yet the refusal names CLERK and "boss" logs in, so the
        ' stored name matches regardless of case.
        login.nameBox.Text = "clerk"
        login.PWordText.Text = "Secret7"
        Assert.Equal("I'm sorry 'CLERK' does not have the Administrator's rights required to operate the Admin Program.", Dialogs.Run(Sub() login.OKButn.PerformClick()).Single().Text)
        login.nameBox.Text = "boss"
        Assert.Empty(Dialogs.Run(Sub() login.OKButn.PerformClick()))
        Assert.Equal("LogOut!", window.mnuLogin.Text)

        Dim report As New frmReportAdmin()
        report.Show()
        ' The report grid is bound to a DataTable, and Boss's login is expected in its first row.
        Dim log = CType(report.TransGrid.DataSource, DataTable)
        Assert.Equal("LogIn ADMIN boss", String.Join(" ", log.Rows(0)("TransType"), log.Rows(0)("LoginLevel"), log.Rows(0)("LoginName")))
    End Sub

    Private Function Ask(ByVal action As Action, ByVal ParamArray replies As String()) As String
        ' Earlier boxes (such as one answered "Yes") are answered but ignored; Last() throws if no
        ' box appears, failing the test.
        Return Dialogs.Run(action, replies).Last().Text
    End Function

    <Fact>
    Public Sub CouponsRefuseBadInput()
        MakeProject("Coupon Checks")
        Dim coupons As New frmCoupons()
        coupons.Show()
        ' Selecting the show fills PerfList with its performances.
        coupons.ShowList.SelectedIndex = 0
        Dim add = Sub() coupons.AddNewCodeButn.PerformClick()
        Assert.Equal("Please enter a Discount Code (name)...", Ask(add))
        coupons.CodeNametext.Text = "HALF"
        ' "Yes" answers the first box the add raises; the text returned is the last box's, here
        ' the next check that fails.
        Assert.Equal("Please select one or more Performances...", Ask(add, "Yes"))
        coupons.PerfList.SetSelected(0, True)
        coupons.ExpiresText.Text = "soon"
        Assert.Equal("The Expiration Date appears malformed...", Ask(add, "Yes"))
        coupons.ExpiresText.Text = "12/31/2030"
        coupons.AmountOpt2.Checked = True
        ' With AmountOpt2 the amount is a percentage: 150 is refused here while 50 is accepted
        ' below.
        coupons.DiscAmountText.Text = "150"
        Assert.Equal("The coupon's discount percentage appears malformed...", Ask(add, "Yes"))
        coupons.DiscAmountText.Text = "50"
        Assert.Equal("Discount Code: HALF has been added.", Ask(add, "Yes"))
        ' The performance is selected again before the second add, so the duplicate check on HALF
        ' is what stops it.
        coupons.PerfList.SetSelected(0, True)
        Assert.StartsWith("This coupon number: HALF already exists...", Ask(add, "Yes"))
    End Sub

    <Fact>
    Public Sub CouponsAreAddedListedSwitchedEditedAndDeleted()
        MakeProject("Coupons")
        Dim coupons As New frmCoupons()
        coupons.Show()
        ' Show items hold fields separated by "|"; the first, trimmed, is the show's name.
        Assert.Equal("Hamlet", coupons.ShowList.Items(0).ToString().Split("|"c)(0).Trim())
        coupons.ShowList.SelectedIndex = 0
        ' Performance items begin with the weekday, date and 12-hour time, so the first item is
        ' the 19:30 performance.
        Assert.StartsWith("Monday March 01, 07:30 PM", coupons.PerfList.Items(0).ToString())
        ' An expiry already past makes OLD a coupon the default list leaves out and ActiveOpt3
        ' lists.
        coupons.ExpiresText.Text = "1/1/2020"
        coupons.CodeNametext.Text = "OLD"
        coupons.DiscAmountText.Text = "5"
        coupons.PerfList.SetSelected(0, True)
        Assert.Equal("Discount Code: OLD has been added.", Ask(Sub() coupons.AddNewCodeButn.PerformClick(), "Yes"))
        coupons.ExpiresText.Text = "12/31/2030"
        coupons.CodeNametext.Text = "SAVE5"
        coupons.PerfList.SetSelected(0, True)
        coupons.PerfList.SetSelected(1, True)
        Assert.Equal("Discount Code: SAVE5 has been added.", Ask(Sub() coupons.AddNewCodeButn.PerformClick(), "Yes"))
        ' A function, so each call re-reads which performance IDs are linked to SAVE5 after the
        ' form's latest change.
        Dim perfs = Function() Rows("MT_DBases\Coupons.mdb", "SELECT perfID FROM thePerfs p JOIN theCoupons c ON c.couponID=p.couponID WHERE couponNumber='SAVE5' ORDER BY perfID")
        Assert.Equal({"1", "2"}, perfs())
        Assert.StartsWith("NUMBER: SAVE5  EXPIRES: 12/31/2030", coupons.ListBox1.Items.Cast(Of String).Single())
        coupons.ActiveOpt3.Checked = True
        Assert.StartsWith("NUMBER: OLD", coupons.ListBox1.Items.Cast(Of String).Single())

        coupons.ActiveOpt1.Checked = True
        coupons.ListBox1.SelectedIndex = 0
        ' Deactivating the only listed coupon empties the default list.
        coupons.DeactivateButn.PerformClick()
        Assert.Empty(coupons.ListBox1.Items)
        coupons.ActiveOpt2.Checked = True
        Assert.Equal("Activate Selections", coupons.DeactivateButn.Text)
        ' SAVE5 is picked by its text because the inactive list may hold more than one coupon.
        coupons.ListBox1.SelectedItem = coupons.ListBox1.Items.Cast(Of String).Single(Function(s) s.Contains("SAVE5"))
        coupons.DeactivateButn.PerformClick()
        coupons.ActiveOpt1.Checked = True
        coupons.ListBox1.SelectedIndex = 0
        ' Selecting a coupon reselects its performances in PerfList, here both.
        Assert.Equal(2, coupons.PerfList.SelectedIndices.Count)

        ' Only index 1 stays selected, so Remove unlinks performance 2 and leaves 1; selecting
        ' index 1 again lets AddToCode link it back.
        coupons.PerfList.SetSelected(0, False)
        Assert.Equal("Discount Code: SAVE5 has been updated.", Ask(Sub() coupons.RemovePerfsButn.PerformClick(), "Yes"))
        Assert.Equal({"1"}, perfs())
        coupons.PerfList.SetSelected(1, True)
        Assert.Equal("Discount Code: SAVE5 has been updated.", Ask(Sub() coupons.AddToCode.PerformClick(), "Yes"))
        Assert.Equal({"1", "2"}, perfs())
        ' Deleting, confirmed with OK, removes the coupon and its performance links.
        Dialogs.Run(Sub() coupons.DeleteButn.PerformClick(), "OK")
        Assert.Empty(coupons.ListBox1.Items)
        Assert.Empty(perfs())
        coupons.ExitButn.PerformClick()
        Assert.True(coupons.IsDisposed AndAlso window.MenuItem1.Enabled)
    End Sub

    <Fact>
    Public Sub ServiceChargesAreAddedEditedRemovedAndSavedAsTheDefault()
        OpenProject("Charges")
        Dim charges As New frmServiceChg()
        charges.Show()
        ' Each item is padded so that its first 24 characters hold the charge's name; the list
        ' shows MAILING FEE while the saved row reads MAILINGFEE.
        Assert.Equal({"ALWAYS", "MAILING FEE"}, charges.List1.Items.Cast(Of String).Select(Function(s) s.Substring(0, 24).Trim()))
        ' Each entry is "name option amount CID": the option indexes ChargeOpt, ChargeOpt1 and
        ' ChargeOpt2 and is saved as 0, 1 or 2, e.g. AMEX with ChargeOpt2 saves as "AMEX 2 1.75
        ' False".
        For Each card In {"VISA 1 2.5 True", "AMEX 2 1.75 False", "DISC 0 0.5 False"}
            Dim typed = card.Split(" "c)
            charges.NewCardText.Text = typed(0)
            Dim kind = {charges.ChargeOpt, charges.ChargeOpt1, charges.ChargeOpt2}(CInt(typed(1)))
            kind.Checked = True
            charges.ChrgText.Text = typed(2)
            charges.Use_CID_Chk.Checked = CBool(typed(3))
            charges.AddNewButn.PerformClick()
        Next
        charges.List1.SelectedIndex = 0
        ' A double-click loads the item for editing and relabels Add as its update button; the
        ' next click saves the new amount 1.
        Dialogs.Raise(charges.List1, "DoubleClick", EventArgs.Empty)
        Assert.Equal("Update ALWAYS Charge", charges.AddNewButn.Text)
        charges.ChrgText.Text = "1"
        charges.AddNewButn.PerformClick()
        charges.List1.SelectedIndex = 1
        ' Index 1 is MAILING FEE, which cannot be removed; index 4 is DISC, the last one added, so
        ' it is missing from the saved rows.
        Assert.Equal("This 'Service Charge' may not be removed...", Ask(Sub() charges.RemoveButn.PerformClick()))
        charges.List1.SelectedIndex = 4
        charges.RemoveButn.PerformClick()

        ' Answering Yes saves the list to the project and to the MT_Project template, and closes
        ' the form.
        Assert.Equal("Set as Default?", Dialogs.Run(Sub() charges.OKButn.PerformClick(), "Yes").Single().Caption)
        Assert.True(charges.IsDisposed)
        ' Columns are name, option, amount and CID flag.
        Dim saved = {"ALWAYS 0 1 False", "MAILINGFEE 2 0 False", "VISA 1 2.5 True", "AMEX 2 1.75 False"}
        Assert.Equal(saved, Rows("Projects\Charges.mdb", "SELECT * FROM ServiceCharges"))
        Assert.Equal(saved, Rows("MT_DBases\MT_Project.mdb", "SELECT * FROM ServiceCharges"))

        ' Where the amounts are written with a decimal comma and the currency symbol is two letters, the
        ' amounts and a 21-letter card name are saved whole.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture, symbol = theDBClass.GetCurrencySymbol
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            theDBClass.GetCurrencySymbol = "kr"
            charges = New frmServiceChg()
            charges.Show()
            charges.NewCardText.Text = "DINERS CLUB INTERNATL"
            charges.ChargeOpt.Checked = True
            charges.ChrgText.Text = "0.25"
            charges.AddNewButn.PerformClick()
            ' "No" declines setting this list as the default; the check below reads only the
            ' project's table.
            Dialogs.Run(Sub() charges.OKButn.PerformClick(), "No")
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            theDBClass.GetCurrencySymbol = symbol
        End Try
        Assert.Equal(saved.Append("DINERS CLUB INTERNATL 0 0.25 False"), Rows("Projects\Charges.mdb", "SELECT * FROM ServiceCharges"))
    End Sub

    <Fact>
    Public Sub MediaMatrixIsEditedSavedAndLoadedFromAnotherProject()
        Dim other = OpenProject("Other Matrix")
        ' In MediaSources, ID 1 holds the headings and IDs 2 to 11 the cells, so this puts TV in
        ' the other project's first cell.
        Assert.True(theDBClass.doProjectExecute("UPDATE MediaSources SET MediaSource1='TV' WHERE ID=2"))
        OpenProject("Matrix")
        Dim matrix As New frmMediaSource()
        Assert.Empty(Dialogs.Run(Sub() matrix.Show()))
        Dim headings = matrix.Panel2.Controls.OfType(Of TextBox)().ToList()
        Dim cells = matrix.Panel1.Controls.OfType(Of TextBox)().ToList()
        ' 10 heading boxes and 100 cell boxes: cells(0) is saved to ID 2's first column and
        ' cells(99) to ID 11's tenth.
        Assert.Equal({10, 100}, {headings.Count, cells.Count})
        headings(0).Text = "Radio"
        cells(0).Text = "WXYZ"
        cells(99).Text = "KQED"
        Assert.Equal(("Matrix Saved", "Media Source Matrix Saved... "), Dialogs.Run(Sub() matrix.UpdateButn.PerformClick()).Single())
        Assert.Equal({"Radio", "WXYZ", ""}, Rows("Projects\Matrix.mdb", "SELECT MediaSource1 FROM MediaSources WHERE ID<4 ORDER BY ID"))
        Assert.Equal("KQED", Rows("Projects\Matrix.mdb", "SELECT MediaSource10 FROM MediaSources WHERE ID=11").Single())

        ' The file dialog is answered with the other project's path; loading it replaces every
        ' box, including the edits just made.
        Dialogs.Run(Sub() matrix.preFilledButn.PerformClick(), other)
        Assert.Equal({"", "TV", ""}, {headings(0).Text, cells(0).Text, cells(99).Text})
    End Sub

    <Fact>
    Public Sub CardConnectionInfoIsStoredEncryptedAndShownAgain()
        Dim card As New frmVerisign()
        card.Show()
        ' A blank form starts with port 443.
        Assert.Equal("443", card.HPText.Text)
        Dim typed = {"payments.localhost", "8443", "shop", "pa55", "Partner Co"}
        card.HText.Text = typed(0)
        card.HPText.Text = typed(1)
        card.UNametext.Text = typed(2)
        card.PWordText.Text = typed(3)
        card.PartnerText.Text = typed(4)
        Assert.Equal("Verisign Info Updated", Dialogs.Run(Sub() card.SaveButn.PerformClick()).Single().Caption)
        Assert.True(card.IsDisposed)
        ' The joined row text must not contain the password as typed.
        Assert.DoesNotContain("pa55", Rows("MT_DBases\Customer.mdb", "SELECT * FROM Verisign").Single())
        Dim again As New frmVerisign()
        again.Show()
        ' A new form shows all five values exactly as typed, so the stored password is turned back
        ' into its typed form on load.
        Assert.Equal(typed, {again.HText.Text, again.HPText.Text, again.UNametext.Text, again.PWordText.Text, again.PartnerText.Text})
    End Sub

    <Fact>
    Public Sub TempHoldsAreListedAndTheTickedOnesCleared()
        MakeProject("Holds")
        Dim holds As New frmRemoveHolds()
        holds.Show()
        ' Four holds: A1 and A3 in each performance's chart.
        Assert.Equal(4, holds.ListBox.Items.Count)
        ' Splitting on spaces and bars and keeping word 0 and words from 4 on leaves show, seat
        ' and performance.
        Assert.Equal({"Hamlet", "A1", "1"}, holds.ListBox.Items(0).ToString().Split({" "c, "|"c}, StringSplitOptions.RemoveEmptyEntries).Where(Function(w, i) i = 0 OrElse i >= 4))
        ' The first two items are performance 1's holds, so clearing them leaves only performance
        ' 2's, as the queries below show.
        holds.ListBox.SetItemChecked(0, True)
        holds.ListBox.SetItemChecked(1, True)
        Assert.Equal(("Action Complete", "The seats were cleared."), Dialogs.Run(Sub() holds.OKButn.PerformClick()).Single())
        Assert.Empty(Rows("Projects\Holds.mdb", "SELECT KnownAs FROM SC_Hamlet_1 WHERE PurchCategory=-9"))
        Assert.Equal({"A1", "A3"}, Rows("Projects\Holds.mdb", "SELECT KnownAs FROM SC_Hamlet_2 WHERE PurchCategory=-9"))
        Assert.True(holds.IsDisposed AndAlso window.MenuItem1.Enabled)
    End Sub

    <Fact>
    Public Sub ArchiveCopiesAProjectAndMovesAnyDatabase()
        Dim project = OpenProject("Spring")
        Dim arc As New frmArchive()
        arc.Show()
        arc.RB4.Checked = True
        ' Each tuple holds tab index, source button, destination button, start button, destination
        ' folder and expected message; the copy must run before the move, which takes the source
        ' file away.
        For Each page In {(0, arc.SrcProjectButn, arc.Button2, arc.Button3, NewFolder("Copies"), "Project database copied..."),
                         (3, arc.SrcMDBButn, arc.Button12, arc.Button11, NewFolder("Moved"), "Database moved...")}
            arc.TabControl1.SelectedIndex = page.Item1
            ' The file dialog is answered with the project's path and the next one with the
            ' destination folder.
            Dialogs.Run(Sub() page.Item2.PerformClick(), project)
            Dialogs.Run(Sub() page.Item3.PerformClick(), page.Item5)
            Assert.Equal(("Archive Complete", page.Item6), Dialogs.Run(Sub() page.Item4.PerformClick()).Single())
            Assert.True(File.Exists(Path.Combine(page.Item5, "Spring.mdb")))
        Next
        Assert.False(File.Exists(project))
        arc.ExitButn.PerformClick()
        Assert.True(arc.IsDisposed AndAlso window.MenuItem1.Enabled)
    End Sub

    <Fact>
    Public Sub ArchiveMovesAShowIntoANewArchiveFile()
        Dim arc As New frmArchive()
        arc.Show()
        ' The archive works on a copy in Projects\Old, so Projects\Summer.mdb stays whole for the
        ' last check.
        Dim project = Path.Combine(NewFolder(Path.Combine("Projects", "Old")), "Summer.mdb")
        IO.File.Copy(MakeProject("Summer"), project)
        arc.TabControl1.SelectedIndex = 1
        Dialogs.Run(Sub() arc.Button9.PerformClick(), project)
        Assert.Equal({"Hamlet"}, arc.ShowList.Items.Cast(Of String))
        ' "OK" answers a box and the folder path answers the folder dialog; Contains is used
        ' because other boxes may appear.
        Assert.Contains(Dialogs.Run(Sub() arc.Button10.PerformClick(), "OK", NewFolder("Archive")), Function(s) s.Text = "NEW project archive destination database file created...")
        arc.ShowList.SelectedIndex = 0
        Assert.Equal({"Archive Complete"}, Dialogs.Run(Sub() arc.StartButn.PerformClick()).Select(Function(s) s.Text))

        ' A relative path, like the other Rows calls, with the file name the form gives a new
        ' archive.
        Dim archive = "Archive\ZALVINIAProjectArchive_ARC.mdb"
        Assert.Equal({"Hamlet_1"}, Rows(archive, "SELECT theShows FROM theShows"))
        Assert.Equal({"Hamlet A2 25"}, Rows(archive, "SELECT Show, Seat, AmountThisSeat FROM Financials"))
        Assert.Equal(2, Rows(archive, "SELECT * FROM [Hamlet]").Length)
        Assert.Equal({"A1", "A3"}, Rows(archive, "SELECT KnownAs FROM SC_Hamlet_2 WHERE PurchCategory=-9"))
        ' Six tables match: [Hamlet], SC_Hamlet_0, SC_Hamlet_1, SC_Hamlet_2, PriceModels_Hamlet
        ' and PrModelCategoryNames_Hamlet.
        Assert.Equal(6, Rows(archive, "SELECT name FROM sqlite_master WHERE name LIKE '%Hamlet%'").Length)
        ' The moved show's rows and tables are gone from the source.
        Assert.Empty(Rows("Projects\Old\Summer.mdb", "SELECT * FROM theShows"))
        Assert.Empty(Rows("Projects\Old\Summer.mdb", "SELECT * FROM Financials"))
        Assert.Empty(Rows("Projects\Old\Summer.mdb", "SELECT name FROM sqlite_master WHERE name LIKE '%Hamlet%'"))
        Assert.Equal({"Hamlet_1"}, Rows("Projects\Summer.mdb", "SELECT theShows FROM theShows"))
    End Sub

    <Fact>
    Public Sub ArchiveBacksUpCustomersAndMovesThoseWithNoSaleSinceADate()
        ' Three customers: one whose last sale is before the cutoff below, one after it, and one
        ' with no sale.
        Assert.True(theDBClass.doCustomerExecute("INSERT INTO theCustomers (LastName, lastSaleDate, Deleted) VALUES ('Old', #5/1/2020#, False), ('New', #11/1/2026#, False), ('Never', NULL, False)"))
        Dim arc As New frmArchive()
        arc.Show()
        arc.TabControl1.SelectedIndex = 2
        ' The count of 3 holds only while no other test adds customers.
        Assert.Equal("3", arc.CustCountText.Text)
        Dialogs.Run(Sub() arc.Button1.PerformClick(), NewFolder("Backup"))
        Assert.Equal(("Copy Complete", "Customer database copied..."), Dialogs.Run(Sub() arc.CustGoButn.PerformClick()).Single())
        Assert.Equal(3, Rows("Backup\Customer.mdb", "SELECT * FROM theCustomers").Length)

        Assert.Equal("NEW Customer archive destination database file created...", Ask(Sub() arc.NewDestButn.PerformClick(), "OK", NewFolder("Customers")))
        arc.DateText.Text = "01/01/25"
        ' With the two-digit-year cutoff, Old (earlier sale) and Never (null date) count, giving
        ' 2.
        arc.Button6.PerformClick()
        Assert.Equal("2", arc.ArcCountText.Text)
        ' Moving them leaves 1 customer and resets the archive count to 0.
        Assert.Equal("Archive Completed...", Ask(Sub() arc.Button7.PerformClick()))
        Assert.Equal({"1", "0"}, {arc.CustCountText.Text, arc.ArcCountText.Text})
        Assert.Equal({"Never", "Old"}, Rows("Customers\Customer.mdb", "SELECT LastName FROM theCustomers ORDER BY LastName"))
    End Sub
End Class
