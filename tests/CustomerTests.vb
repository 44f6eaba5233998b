Imports System.IO
Imports DorteVia

''' <summary>
''' DorteVia's customer jobs: remove duplicates (search, details, sales history, delete, combine),
''' validate the customer database (report, pages, print), customer groups and the customer dialog.
''' Each test adds its own customers (names no other test uses) and sales.
''' </summary>
Public Class CustomerTests
    Implements IClassFixture(Of DorteViaData)

    ''' <summary>
    ''' The class fixture shared by every test here; its Folder is where project files, the
    ''' DUPEBackup folder and the MT_DBases template are found.
    ''' </summary>
    Private ReadOnly data As DorteViaData
    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own main window, whose menu
    ''' items the tests check for being disabled while a child form is open.
    ''' </summary>
    Private ReadOnly window As New frmMain()

    ''' <summary>
    ''' Init runs before the shared frmMain.Form is pointed at this test's window, so the forms a
    ''' test opens report back to that window.
    ''' </summary>
    Public Sub New(ByVal data As DorteViaData)
        Me.data = data
        Init()
        frmMain.Form = window
    End Sub

    ''' <summary>Adds a customer (LastName, FirstName, AddLine1, Telephone, Email, CreditCardNumber, CardExpires) and returns its id.</summary>
    Private Shared Function AddCustomer(ByVal values As String) As Integer
        ' The values are spliced into the SQL as they stand, so callers quote text themselves and
        ' write NULL bare; the new customer's id is then read back as the highest CustomerID.
        Assert.True(theDBClass.doCustomerExecute("INSERT INTO theCustomers (LastName, FirstName, AddLine1, Telephone, Email, CreditCardNumber, CardExpires) VALUES (" & values & ")"))
        Return theDBClass.getDatasetSubset(0, "SELECT Max(CustomerID) AS id FROM theCustomers", "").Tables(0).Rows(0)("id")
    End Function

    ''' <summary>
    ''' Adds one Financials row to the named project, creating the project file from the MT_Project
    ''' template the first time that project is used, so later sales to the same project land in one
    ''' file.
    ''' </summary>
    Private Sub AddSale(ByVal project As String, ByVal customer As Integer, ByVal seat As String, ByVal sold As String, ByVal type As String)
        Dim file = Path.Combine(data.Folder, "Projects", project & ".mdb")
        If Not IO.File.Exists(file) Then IO.File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), file)
        Assert.True(theDBClass.doExecute("Projects\" & project & ".mdb", "INSERT INTO Financials (Show, Performance, Seat, TransactionType, Memo, CustomerID, [Timestamp], PurchCategory, AmountThisSeat, DiscountAmt, TotalForSale) " &
            "VALUES ('Hamlet', '05/01/2026 7:30 PM', '" & seat & "', '" & type & "', '', " & customer & ", #" & sold & "#, 1, 25, 5, 20)"))
    End Sub

    ''' <summary>
    ''' Opening through the menu is what makes the form take its backups and disable MenuItem1;
    ''' setting SearchText then fills both lists from the search.
    ''' </summary>
    Private Function OpenDupes(ByVal search As String) As frmCustomerInfoA
        window.mnuFindDupes.PerformClick()
        frmCustomerInfoA.form.SearchText.Text = search
        Return frmCustomerInfoA.form
    End Function

    ''' <summary>
    ''' Keeps the first 99 characters of each list line, the name column; every item must be at
    ''' least that long, or Substring throws.
    ''' </summary>
    Private Shared Function Names(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of Object).Select(Function(item) item.ToString().Substring(0, 99).Trim()).ToArray()
    End Function

    ''' <summary>
    ''' Rows(0) throws if no customer has the id.
    ''' </summary>
    Private Shared Function Customer(ByVal id As Integer) As DataRow
        Return theDBClass.getDatasetSubset(0, "SELECT * FROM theCustomers WHERE CustomerID=" & id, "").Tables(0).Rows(0)
    End Function

    <Fact>
    Public Sub RemoveDuplicatesBacksUpThenSearchesByEachCriterionAndShowsDetailsAndSuspects()
        ' The card is stored encrypted with the program's cypher, and the duplicate form shows it
        ' decrypted in HCardNum as number|expiry.
        Dim card = New cypher().EncryptString("4111111111111111", "YOUR_CARD_KEY", "YOUR_CARD_IV")
        Dim adam = AddCustomer("'NOWAK', 'ADAM', '12 ELM ST', '555-123-4567', 'adam@example.com', '" & card & "', '12/31/2030'")
        theDBClass.doCustomerExecute("UPDATE theCustomers SET City='SPRINGFIELD', State='IL', Zip='62701', Subscriber=True WHERE CustomerID=" & adam)
        ' A near match with the same prefix, shorter fields and no card, so both customers appear
        ' for the search.
        AddCustomer("'NOWAKE', 'A', '12 ELM STREET', '5551234', '', NULL, NULL")
        ' Giving the customer a sale in the Spring project is why opening the form must also back
        ' up Spring.mdb.
        AddSale("Spring", adam, "N1", "3/1/2026", "SOLD")

        Dim dupes = OpenDupes("now")
        Assert.True(File.Exists(Path.Combine(data.Folder, "Projects", "DUPEBackup", "Customer.mdb")))
        Assert.True(File.Exists(Path.Combine(data.Folder, "Projects", "DUPEBackup", "Spring.mdb")))
        Assert.False(window.MenuItem1.Enabled)
        ' The form upper-cases what was typed before searching.
        Assert.Equal("NOW", dupes.SearchText.Text)
        Assert.Equal({"NOWAK, ADAM", "NOWAKE, A"}, Names(dupes.List1))
        Assert.Equal({"NOWAK, ADAM", "NOWAKE, A"}, Names(dupes.List2))
        Assert.Equal({"NOWAK", "12 ELM ST", "SPRINGFIELD", "555-123-4567", adam.ToString()}, {dupes.InfoText0.Text, dupes.InfoText2.Text, dupes.InfoText4.Text, dupes.InfoText13.Text, dupes.CustIDText.Text})
        Assert.Equal("4111111111111111|12/31/2030", dupes.HCardNum.Text)
        ' Setting SelectedIndex does not raise Click, so the test raises it itself to load the
        ' second customer's details.
        dupes.List2.SelectedIndex = 1
        Dialogs.Raise(dupes.List2, "Click", EventArgs.Empty)
        Assert.Equal("NOWAKE", dupes.InfoText0.Text)

        ' Each pair is a SearchList entry, spelled as the list holds it, and a fragment that one
        ' of the fields set above contains; the first customer must be found under every
        ' criterion.
        For Each search In {("Address", "2 ELM S"), ("City", "SPRING"), ("State", "IL"), ("Zip", "627"), ("Telephone", "555-123"), ("Email Adddress", "ADAM@"), ("Subscribers", "X")}
            dupes.SearchList.Text = search.Item1
            dupes.SearchText.Text = search.Item2
            Assert.Contains("NOWAK, ADAM", Names(dupes.List1))
        Next
        dupes.ExitButn.PerformClick()
        Assert.True(window.MenuItem1.Enabled)
    End Sub

    <Fact>
    Public Sub SalesHistoryListsTheCustomersSalesInEveryProjectByTimeOrSeat()
        Dim card = New cypher().EncryptString("4111111111111111", "YOUR_CARD_KEY", "YOUR_CARD_IV")
        Dim buyer = AddCustomer("'HISTORIA', 'HAL', '3 ELM ST', '555-123-4567', 'hal@example.com', '" & card & "', '12/31/2030'")
        AddSale("Spring", buyer, "B1", "3/2/2026", "SOLD")
        AddSale("Spring", buyer, "A1", "3/3/2026", "SOLD/CANCEL")
        AddSale("Fall", buyer, "C3", "9/1/2026", "SOLD")
        ' Renaming the show and clearing Memo checks that the history reads each project file's
        ' own values, including a null memo.
        Assert.True(theDBClass.doExecute("Projects\Fall.mdb", "UPDATE Financials SET Show='The Importance of Being Earnest', Memo=NULL"))
        Dim dupes = OpenDupes("HISTORIA")

        Dim byTime As String() = Nothing, bySeat As String() = Nothing, cardShown = ""
        ' The history window holds the HistoryButn click until it closes, so a timer polling every
        ' 50 ms reads it from within that wait, switches it to seat order and closes it; without
        ' the timer PerformClick would not return.
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       Dim history = Application.OpenForms.OfType(Of frmCustHistoryA)().FirstOrDefault()
                                       If history Is Nothing OrElse Not history.Visible Then Exit Sub
                                       timer.Stop()
                                       cardShown = history.CardNumText.Text
                                       byTime = history.List1.Items.Cast(Of String).ToArray()
                                       history.SortByOpt2.Checked = True
                                       bySeat = history.List1.Items.Cast(Of String).ToArray()
                                       history.EXITButn.PerformClick()
                                   End Sub
            timer.Start()
            dupes.HistoryButn.PerformClick()
        End Using

        ' The decrypted card number is shown in groups of four.
        Assert.Equal("4111-1111-1111-1111", cardShown)
        Assert.Contains(byTime, Function(line) line.Contains("FALL.MDB"))
        Assert.Contains(byTime, Function(line) line.StartsWith("09/01/26 Sold") AndAlso line.Contains("C3") AndAlso line.Contains("The Importance of Being Earnest"))
        Dim b1 = Array.FindIndex(byTime, Function(line) line.StartsWith("03/02/26 Sold ") AndAlso line.Contains("B1"))
        Dim a1 = Array.FindIndex(byTime, Function(line) line.StartsWith("03/03/26 SoldCanceled") AndAlso line.Contains("A1"))
        ' In time order the earlier B1 sale must come before A1, whose SOLD/CANCEL type is shown
        ' as SoldCanceled; in seat order below, A1 comes first.
        Assert.InRange(b1, 0, a1 - 1)
        Assert.True(Array.FindIndex(bySeat, Function(line) line.Contains("A1")) < Array.FindIndex(bySeat, Function(line) line.Contains("B1")))
        Assert.True(dupes.Enabled)
        dupes.ExitButn.PerformClick()
    End Sub

    <Fact>
    Public Sub DeleteRefusesCustomersWithDonationsOrSalesAndMarksOthersDeleted()
        ' Three customers sharing a last name: one with a donor record, one with no records and
        ' one with a sale; the list sorts them by first name, so index 0 is the donor.
        Dim gift = AddCustomer("'DELTA', 'GIFT', '1 A ST', '', '', NULL, NULL")
        Dim none = AddCustomer("'DELTA', 'NONE', '1 A ST', '', '', NULL, NULL")
        Dim sold = AddCustomer("'DELTA', 'SOLD', '1 A ST', '', '', NULL, NULL")
        theDBClass.doDONORExecute("INSERT INTO Donors (CustomerID) VALUES (" & gift & ")")
        AddSale("Spring", sold, "D1", "3/1/2026", "SOLD")
        Dim dupes = OpenDupes("DELTA")

        ' Dialogs.Run answers each message box with the given reply and returns every box shown as
        ' (Caption, Text): first the delete confirmation, then the refusal.
        Dim said = Dialogs.Run(Sub() dupes.DelButn.PerformClick(), "Yes")
        Assert.Equal("DELETE a Selected Customer?", said(0).Caption)
        Assert.Equal(("Sorry", "This customer has  records in ZALVINIA DONOR and may not be deleted, perhaps you meant to 'Combine' records?"), said(1))
        dupes.List1.SelectedIndex = 2
        Assert.StartsWith("This customer has sales records in ", Dialogs.Run(Sub() dupes.DelButn.PerformClick(), "Yes")(1).Text)
        dupes.List1.SelectedIndex = 1
        ' Only the customer with neither donations nor sales can be deleted; the list is refreshed
        ' without it, and its row stays in the table with Deleted set rather than being removed.
        Assert.Equal(("Operation Complete", "This customer has been deleted."), Dialogs.Run(Sub() dupes.DelButn.PerformClick(), "Yes")(1))
        Assert.Equal({"DELTA, GIFT", "DELTA, SOLD"}, Names(dupes.List1))
        Assert.True(Customer(none)("Deleted") AndAlso Not Customer(sold)("Deleted") AndAlso Not Customer(gift)("Deleted"))
        dupes.ExitButn.PerformClick()
    End Sub

    <Fact>
    Public Sub CombineMergesTheSelectedDuplicatesIntoTheTopOneAndMovesTheirSales()
        ' Three similar names to combine, two names that share only the search prefix, and sales
        ' on two of the three, to see the sales move to the top selection.
        Dim top = AddCustomer("'KOWAL', 'JAN', '7 OAK ST', '', 'jan@example.com', NULL, NULL")
        Dim other = AddCustomer("'KOWALS', 'J', '7 OAK STREET', '', '', NULL, NULL")
        Dim third = AddCustomer("'KOWALZ', 'K', '7 OAK', '555-000-1111', '', NULL, NULL")
        AddCustomer("'KOWX', 'A', '7 OAK ST', '', '', NULL, NULL")
        AddCustomer("'KOWXY', 'B', '7 OAK ST', '', '', NULL, NULL")
        AddSale("Spring", other, "K2", "3/1/2026", "SOLD")
        AddSale("Spring", third, "K3", "3/1/2026", "SOLD")
        theDBClass.doCustomerExecute("UPDATE theCustomers SET Subscriber=True WHERE CustomerID=" & other)
        theDBClass.doCustomerExecute("UPDATE theCustomers SET Group3Chk=True WHERE CustomerID=" & third)
        Dim dupes = OpenDupes("KOW")
        Assert.Equal({"KOWAL, JAN", "KOWALS, J", "KOWALZ, K", "KOWX, A", "KOWXY, B"}, Names(dupes.List2))

        dupes.List2.SelectedIndex = 0
        ' Combining first needs two selections, then the last-name similarity check rejects the
        ' fourth entry; only after that is a valid set chosen.
        Assert.Equal(("Sorry", "Please select at least two customer's records to combine..."), Dialogs.Run(Sub() dupes.CombineButn.PerformClick(), "OK")(1))
        dupes.List2.SetSelected(3, True)
        Assert.Equal(("Sorry", "The selections must have similar last names..."), Dialogs.Run(Sub() dupes.CombineButn.PerformClick(), "OK")(1))
        dupes.List2.SetSelected(3, False)
        dupes.List2.SetSelected(1, True)
        dupes.List2.SetSelected(2, True)
        Assert.Equal(("OK!", "The duplicates you've selected have been combined."), Dialogs.Run(Sub() dupes.CombineButn.PerformClick(), "OK")(1))

        ' Both seats sold to the merged customers now carry the top customer's id.
        Assert.Equal({top, top}, theDBClass.getGlbDataset("Projects\Spring.mdb", "SELECT CustomerID FROM Financials WHERE Seat LIKE 'K%'").Tables(0).Rows.Cast(Of DataRow).Select(Function(row) CInt(row(0))))
        Assert.True(Customer(other)("Deleted") AndAlso Customer(third)("Deleted"))
        ' The top record keeps its own email and takes the telephone it lacked, and it gains the
        ' Subscriber and Group3 flags set on the merged records.
        Assert.Equal({"555-000-1111", "jan@example.com"}, {Customer(top)("Telephone"), Customer(top)("Email")})
        Assert.True(Customer(top)("Subscriber") AndAlso Customer(top)("Group3Chk"))
        Assert.Equal({"KOWAL, JAN", "KOWX, A", "KOWXY, B"}, Names(dupes.List1))
        dupes.ExitButn.PerformClick()
    End Sub

    <Fact>
    Public Sub ValidateReportsTheProblemCustomersPageByPageAndPrints()
        Dim crypt As New cypher
        AddCustomer("'VCARD', 'GOOD', '1 A ST', '555-123-4567', 'g@x.com', '" & crypt.EncryptString("4111111111111111", "YOUR_CARD_KEY", "YOUR_CARD_IV") & "', '12/31/2099'")
        AddCustomer("'VCARD', 'SHORT', '1 A ST', '555-123-4567', 'bad mail', '" & crypt.EncryptString("4111", "YOUR_CARD_KEY", "YOUR_CARD_IV") & "', '1/1/2020'")
        ' Twenty more customers with a short telephone, no address and a non-date expiry make the
        ' report run to several pages.
        For i = 10 To 29
            AddCustomer("'VPHONE" & i & "', 'X', NULL, '555', 'v@x.com', NULL, 'soon'")
        Next
        ' The report writes Report.mdb into this folder, so it must exist first.
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, "Reports"))
        Dim validate As New frmValidateCust()
        validate.Show()
        For Each box In {validate.CheckBox1, validate.CheckBox2, validate.CheckBox3, validate.CheckBox5, validate.CheckBox6, validate.CheckBox7}
            box.Checked = False
        Next
        ' With every criterion unchecked the report refuses to run.
        Assert.Equal(("Sorry", "Please select at least one criteria for the report..."), Dialogs.Run(Sub() validate.Button2.PerformClick()).Single())
        For Each box In {validate.CheckBox1, validate.CheckBox3, validate.CheckBox5, validate.CheckBox8, validate.CheckBox9}
            box.Checked = True
        Next

        ' Pages shown or printed, and the lines they draw, come out on the console as "ViewPro "
        ' and "8pt: " lines, so standard output is captured and restored in Finally.
        Dim out As New StringWriter(), stdout = Console.Out
        Console.SetOut(out)
        Try
            validate.Button2.PerformClick()
            ' The page scroller's maximum is the report's page count.
            Dim pages = validate.PScroll.Maximum
            Assert.Equal("Page 1 of " & pages, validate.PageLbl.Text)
            validate.PScroll.Value = 2
            validate.Button1.PerformClick()
            validate.PrintButn.PerformClick()
            ' Run Report first resets the page scroller, which previews the empty page 1 of 1.
            Dim shown = out.ToString().Split({Environment.NewLine}, StringSplitOptions.None).Where(Function(line) line.StartsWith("ViewPro ")).Skip(1)
            ' The first five page events after the initial empty preview are pinned in order, and
            ' the total count below shows that printing also produced further pages after them.
            Assert.Equal({"preview page 1", "preview page 2", "print page 2", "print page 1", "print page 2"}.Select(Function(s) "ViewPro " & s & " of " & pages), shown.Take(5))
            Assert.Equal(pages + 3, shown.Count())
        Finally
            Console.SetOut(stdout)
        End Try
        Assert.Equal("Page 2 of " & validate.PScroll.Maximum, validate.PageLbl.Text)
        ' Each finding is drawn as the customer's name and the problem text, joined by a bar.
        For Each finding In {"VCARD, SHORT|Improper Email address...", "VCARD, SHORT|The Credit Card Number seems improperly formatted", "VCARD, SHORT|The Credit Card has expired",
                             "VPHONE10, X|The Billing Address Line seems", "VPHONE29, X|The Telephone Number is too short", "VPHONE29, X|The Credit Card Number is empty", "VPHONE29, X|The Credit Card expiration is NOT a date"}
            Assert.Contains("8pt: " & finding, out.ToString())
        Next
        ' A customer with valid fields gets no line at all.
        Assert.DoesNotContain("VCARD, GOOD|", out.ToString())
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "Reports", "Report.mdb")))
        validate.ExitButn.PerformClick()
        Assert.True(validate.IsDisposed)
    End Sub

    <Fact>
    Public Sub CustomerGroupsLoadTheSixCaptionsAndUpdateThem()
        Dim groups As New frmMakeGroups()
        groups.Show()
        ' While the groups form is open its menu item stays disabled; closing the form enables it
        ' again.
        Assert.False(window.mnuARMGroups.Enabled)
        Assert.Equal({"Group 1", "Group 2", "Group 3", "Group 4", "Group 5", "Group 6"}, {groups.GPText1.Text, groups.GPText2.Text, groups.GPText3.Text, groups.GPText4.Text, groups.GPText5.Text, groups.GPText6.Text})
        ' An apostrophe in the caption must be stored as typed.
        groups.GPText3.Text = "Students' club"
        Assert.Equal(("Thanks", "The Groups have been updated"), Dialogs.Run(Sub() groups.UpdateSecButn.PerformClick()).Single())
        Assert.Equal("Students' club", theDBClass.getDataset(0, "GroupText", "").Tables(0).Rows(0)("Group3Text"))
        groups.ExitButn.PerformClick()
        Assert.True(window.mnuARMGroups.Enabled AndAlso groups.IsDisposed)

        ' With no GroupText row the boxes open blank and Update adds the row.
        theDBClass.doCustomerExecute("DELETE FROM GroupText")
        groups = New frmMakeGroups()
        groups.Show()
        groups.GPText1.Text = "Seniors"
        Assert.Equal(("Thanks", "The Groups have been updated"), Dialogs.Run(Sub() groups.UpdateSecButn.PerformClick()).Single())
        Assert.Equal("Seniors", theDBClass.getDataset(0, "GroupText", "").Tables(0).Rows(0)("Group1Text"))
        groups.ExitButn.PerformClick()
    End Sub

    ''' <summary>frmCustomerInfo has no caller in this program (it is the box-office side's customer dialog): opened here as that caller would.</summary>
    <Fact>
    Public Sub CustomerDialogSearchesShowsUpdatesAndReturnsTheCustomer()
        ' The mailing address set below must survive the dialog's update untouched.
        Dim dana = AddCustomer("'DIALOG', 'DANA', '4 ELM ST', '555-123-4567', 'dana@example.com', NULL, NULL")
        theDBClass.doCustomerExecute("UPDATE theCustomers SET MAddLine1='PO BOX 4', MZip='62701' WHERE CustomerID=" & dana)
        Dim dialog As New frmCustomerInfo()
        dialog.Show()
        dialog.SearchText.Text = "dialog"
        Assert.Equal({"DIALOG, DANA"}, Names(dialog.List1))
        Assert.Equal({"DIALOG", "4 ELM ST", "dana@example.com", dana.ToString()}, {dialog.InfoText0.Text, dialog.InfoText2.Text, dialog.InfoText12.Text, dialog.txtID.Text})
        dialog.InfoText13.Text = "555-777-8888"
        dialog.GrpChk2.Checked = True
        Assert.Equal(("OK", "Customer Updated!"), Dialogs.Run(Sub() dialog.UpdateButn.PerformClick()).Single())
        Assert.Equal("555-777-8888", Customer(dana)("Telephone"))
        Assert.True(Customer(dana)("Group2Chk"))
        Assert.Equal({"PO BOX 4", "62701"}, {Customer(dana)("MAddLine1"), Customer(dana)("MZip")})

        ' OK with complete data shows no message, closes the dialog and leaves the chosen customer
        ' in glbCustomerID.
        Assert.Empty(Dialogs.Run(Sub() dialog.OKButn.PerformClick()))
        Assert.True(dialog.IsDisposed)
        Assert.Equal(dana, glbCustomerID)

        ' As its caller opens it (modal over its own window): with only a work phone, OK asks about the home phone; No keeps the dialog open; OK gives the caller back its window.
        theDBClass.doCustomerExecute("UPDATE theCustomers SET Telephone='', WorkPhone='555-999-0000' WHERE CustomerID=" & dana)
        dialog = New frmCustomerInfo()
        Dim asked As New List(Of (Caption As String, Text As String))
        ' The dialog runs modally here, so the test's steps are queued with BeginInvoke from Shown
        ' to run inside the dialog's own message loop.
        AddHandler dialog.Shown, Sub() dialog.BeginInvoke(New Action(
            Sub()
                dialog.SearchText.Text = "dialog"
                dialog.List1.SelectedIndex = 0
                asked.AddRange(Dialogs.Run(Sub() dialog.OKButn.PerformClick(), "No"))
                asked.AddRange(Dialogs.Run(Sub() dialog.OKButn.PerformClick(), "Yes"))
            End Sub))
        ' A visible caller window stands in for the box-office form, so the test can check it is
        ' enabled again once the dialog has closed.
        Dim caller As New Form()
        caller.Show()
        dialog.ShowDialog()
        Assert.True(caller.Enabled)
        caller.Dispose()
        ' One missing-information question for each OK click: No keeps the dialog open, Yes lets
        ' it close.
        Assert.Equal({"Missing Customer Information!", "Missing Customer Information!"}, asked.Select(Function(s) s.Caption))
        Assert.Equal(dana, glbCustomerID)

        dialog = New frmCustomerInfo()
        dialog.Show()
        ' Update with nothing selected reports an error instead of writing.
        Assert.Equal(("Sorry", "There was an ERROR updating this customer: no customer is selected."), Dialogs.Run(Sub() dialog.UpdateButn.PerformClick()).Single())
        dialog.ExitButn.PerformClick()
        ' Leaving through Exit clears the returned customer to -1.
        Assert.Equal(-1, glbCustomerID)
    End Sub
End Class
