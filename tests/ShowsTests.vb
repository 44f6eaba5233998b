Imports System.IO
Imports System.Reflection
Imports DorteVia

''' <summary>
''' Shows and performances (frmShows), regular price models (frmPriceModels), their seats (frmAssignPR),
''' the proof ticket and renaming a show (frmShowNameChange), each in a new project on the seat plan MAIN.
''' </summary>
Public Class ShowsTests
    Implements IClassFixture(Of DorteViaData)

    ' Shown once (splash, grace key): MDI children load only in a shown main window.
    Private Shared window As frmMain
    ''' <summary>
    ''' Counts the projects made so far, so each test gets a new project, "Season 1", "Season 2" and
    ''' so on.
    ''' </summary>
    Private Shared projects As Integer

    ''' <summary>
    ''' Any frmShows left open by an earlier test is disposed and cleared, so the next menu click
    ''' builds a fresh form.
    ''' </summary>
    Public Sub New(ByVal data As DorteViaData)
        If window Is Nothing Then
            window = New frmMain()
            Dialogs.Run(Sub() window.Show())
        End If
        frmMain.Form = window
        frmShows.form?.Dispose()
        frmShows.form = Nothing
        ' frmAssignPR loads its legend A1..A9.bmp from the program folder, here the test host's.
        For Each legend In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "A?.bmp")
            ' Existing bitmaps are overwritten, so copying again on each construction is harmless.
            File.Copy(legend, Path.Combine(Application.StartupPath, Path.GetFileName(legend)), True)
        Next
        ' The plan MAIN is built only when SeatPlans has no rows, and later tests reuse it. Each
        ' test then opens a new project, answering the name prompt.
        If theDBClass.getMT_ProjectTbl("SELECT * FROM SeatPlans") Is Nothing Then MakePlan()
        projects += 1
        Dialogs.Run(Sub() window.mnuNewProject.PerformClick(), "OK", "Season " & projects)
    End Sub

    ''' <summary>The plan MAIN through the wizard: rows 1 and 2 hold seats 37-40, row 2 in section Balcony, the rest removed.</summary>
    Private Shared Sub MakePlan()
        ' Balcony is the only section, so it is item 0 of the wizard's list.
        theDBClass.doMTProjectExecute("INSERT INTO TheaterSections (SectionDesc) VALUES ('Balcony')")
        window.mnuNewPlan.PerformClick()
        Dim plan = frmMakeSC.form
        plan.RefreshViewButn.PerformClick()
        ' Rows 1 and 2 each keep four centred seats, columns 37-40. The 34 zeros remove the
        ' remaining rows, which leaves the 8 seats later counted in each chart.
        For Each seats In {"4", "4"}.Concat(Enumerable.Repeat("0", 34))
            plan.NumbText.Text = seats
            plan.DoSeatsButn.PerformClick()
        Next
        plan.TabControl1.SelectedIndex = 2
        ' Row 2, columns 37 to 40, are block-selected and put in Balcony. Row 1 keeps section 0.
        PointAt(plan.mainPicture, 2, 37)
        Click(plan.ImgMagnify)
        PointAt(plan.mainPicture, 2, 40)
        Click(plan.ImgMagnify, MouseButtons.Right)
        plan.SectionList.SelectedIndex = 0
        plan.AssignBySelectionButn.PerformClick()
        plan.TabControl1.SelectedIndex = 5
        ' A single "MAIN" reply is enough to name and save the plan.
        Dialogs.Run(Sub() plan.SaveWorkButn.PerformClick(), "MAIN")
        plan.Dispose()
    End Sub

    ''' <summary>Moves the mouse over the seat drawn at that row and column of a seat chart.</summary>
    Private Shared Sub PointAt(ByVal chart As PictureBox, ByVal row As Integer, ByVal col As Integer)
        ' The pointer goes to x = 12*col+14 and y = 14*row+2. Row 2, column 37 gives (458, 30).
        Dialogs.Raise(chart, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 12 * col + 14, 14 * row + 2, 0))
    End Sub

    ''' <summary>
    ''' The press sets the button that Click then acts on. A right button ends a block selection
    ''' begun by an earlier left click.
    ''' </summary>
    Private Shared Sub Click(ByVal magnifier As PictureBox, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dialogs.Raise(magnifier, "MouseDown", New MouseEventArgs(button, 1, 1, 1, 0))
        Dialogs.Raise(magnifier, "Click", EventArgs.Empty)
    End Sub

    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        Return theDBClass.getDatasetSubset(1, sql, "").Tables(0).Rows
    End Function

    ''' <summary>
    ''' Table names are read from sqlite_master and compared without regard to case.
    ''' </summary>
    Private Shared Sub HasTables(ByVal ParamArray names As String())
        Dim made = Rows("SELECT name FROM sqlite_master WHERE type='table'").Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList()
        For Each name In names
            Assert.Contains(name, made, StringComparer.OrdinalIgnoreCase)
        Next
    End Sub

    ''' <summary>Opens By Project > Create a New Show with the name, a sale date and the DEFAULT template filled in.</summary>
    Private Shared Function NewShowForm(ByVal name As String) As frmShows
        window.mnuCreateNewShow.PerformClick()
        Dim shows = frmShows.form
        shows.AddNewShowtextBox.Text = name
        shows.TicketNameText.Text = name & " the Play"
        ' The date is entered as MM/DD/YY. It reads back later as 5/1/2026.
        shows.GoOnSaleText.Text = "05/01/26"
        shows.TicketTemplate.SelectedIndex = 0
        Return shows
    End Function

    Private Shared Function AddShow(ByVal name As String) As frmShows
        Dim shows = NewShowForm(name)
        ' A successful add is recognised by the caption of its single box.
        Assert.Equal("New Show Added !", Dialogs.Run(Sub() shows.AddShowButn.PerformClick()).Single().Caption)
        Return shows
    End Function

    Private Shared Function Boxes(ByVal models As frmPriceModels, ByVal name As String) As TextBox()
        ' CatNameText and CatText are non-public TextBox array fields, so they are read by
        ' reflection. The tests use index 1 onward.
        Return GetType(frmPriceModels).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(models)
    End Function

    ''' <summary>Fills category names and prices into the boxes and adds the model.</summary>
    Private Shared Function AddModel(ByVal models As frmPriceModels, ByVal description As String, ParamArray prices As String()) As List(Of (Caption As String, Text As String))
        ' Categories 1 and 2 are always Adult and Child. Prices fill CatText(1) onward in order,
        ' so a third price lands in a category with no title.
        Boxes(models, "CatNameText")(1).Text = "Adult"
        Boxes(models, "CatNameText")(2).Text = "Child"
        For i = 0 To prices.Length - 1
            Boxes(models, "CatText")(i + 1).Text = prices(i)
        Next
        models.PrMDescAddText.Text = description
        ' Every prompt the add raises is answered "Yes". This also accepts the warning about a
        ' zero price.
        Return Dialogs.Run(Sub() models.AddButn.PerformClick(), "Yes")
    End Function

    ''' <summary>A new show with price models Front (35, 20) and Rear (25, 15), or only Front.</summary>
    Private Shared Function ModelledShow(ByVal name As String, Optional ByVal models As Integer = 2) As frmShows
        ' Front becomes ModelID 1 and Rear ModelID 2. The price-model window is closed only after
        ' both are added.
        Dim shows = AddShow(name)
        shows.AssignPricesButn.PerformClick()
        AddModel(frmPriceModels.form, "Front", "35", "20")
        If models = 2 Then AddModel(frmPriceModels.form, "Rear", "25", "15")
        Dialogs.Run(Sub() frmPriceModels.form.ExitButn.PerformClick())
        Return shows
    End Function

    ''' <summary>A show priced as Front in row 1 and Rear in row 2, saved; with a performance at 8 PM on that date if given.</summary>
    Private Shared Function PricedShow(ByVal name As String, Optional ByVal performance As String = Nothing) As frmShows
        Dim shows = ModelledShow(name)
        shows.AssignPrModelButn.PerformClick()
        Dim assign = frmAssignPR.form
        ' On the row tab, with row 2 shown, the second model (Rear) goes to that row. Row 1 comes
        ' out as model 1, giving the pattern 1,1,1,1,2,2,2,2.
        assign.TabControl1.SelectedIndex = 1
        assign.RowScroll.Value = 2
        assign.PrModelList.SelectedIndex = 1
        assign.Button3.PerformClick()
        assign.TabControl1.SelectedIndex = 4
        Dialogs.Run(Sub() assign.SaveWorkButn.PerformClick())
        Dialogs.Run(Sub() assign.ExitButn.PerformClick())
        ' With no performance given, the date box is set to Nothing and no performance is added.
        shows.PerfDateAdd.Text = performance
        If performance IsNot Nothing Then shows.AddPerfButn.PerformClick()
        Return shows
    End Function

    Private Shared Function PriceModels(ByVal chart As String) As String()
        ' Seats are returned in key order, without the $COUNTER$ rows, so the 8 seats read row 1
        ' and then row 2.
        Return Rows("SELECT * FROM [SC_" & chart & "] WHERE KnownAs<>'$COUNTER$' ORDER BY Seats").Cast(Of DataRow).Select(Function(r) CStr(r("PriceModel"))).ToArray()
    End Function

    <Fact>
    Public Sub AddShowRefusesBadInputThenMakesTheShowsTables()
        Dim shows = NewShowForm("Hamlet")
        ' Each check sets one field, clicks Add answering "No", then restores the field. That way
        ' only the field under test is wrong.
        Dim says = Function() Dialogs.Run(Sub() shows.AddShowButn.PerformClick(), "No").Single().Text
        Dim refused = Function(box As Control, text As String) As String
                          Dim was = box.Text
                          box.Text = text
                          Dim said = says()
                          box.Text = was
                          Return said
                      End Function
        Assert.Equal("The 'GOES ON SALE' date appears improper.", refused(shows.GoOnSaleText, "13/45/26"))
        Assert.Equal("Please enter a SHOW NAME.", refused(shows.AddNewShowtextBox, ""))
        ' 33 characters is already too long for a show name.
        Assert.StartsWith("The Show Name you have chosen is too long...", refused(shows.AddNewShowtextBox, New String("x"c, 33)))
        Assert.EndsWith("in the Show Name!", refused(shows.AddNewShowtextBox, "Ham.let"))
        Assert.Equal("The Show's name may not be 'SHOW'...", refused(shows.AddNewShowtextBox, "Show"))
        Assert.StartsWith("The Show Name to appear on the ticket must be less", refused(shows.TicketNameText, New String("x"c, 50)))
        Assert.EndsWith("in the Show-Specific Text Fields", refused(shows.SSTF2, "a;b"))
        Assert.StartsWith("You have left the Show's Ticket appearance text empty.", refused(shows.TicketNameText, ""))
        shows.SeatPlanList.SelectedIndex = -1
        Assert.Equal("Please choose which 'Seat Plan' should be applied to this show", says())
        shows.SeatPlanList.SelectedIndex = 0
        shows.TicketTemplate.SelectedIndex = -1
        Assert.Equal("Please select a Ticket Template from the list...", says())
        shows.TicketTemplate.SelectedIndex = 0
        Assert.Equal(("New Show Added !", "Please proceed with PRICE MODELS..."), Dialogs.Run(Sub() shows.AddShowButn.PerformClick()).Single())
        Dim row = Rows("SELECT * FROM theShows").Cast(Of DataRow).Single().ItemArray
        ' The first five columns hold ShowID 1, the show's working name Hamlet_0, the ticket name,
        ' the value 1 and the plan MAIN.
        Assert.Equal({"1", "Hamlet_0", "Hamlet the Play", "1", "MAIN"}, row.Take(5).Select(Function(v) CStr(v)))
        HasTables("Hamlet", "SC_Hamlet_0", "PriceModels_Hamlet", "PrModelCategoryNames_Hamlet", "SCAN_01")
        ' The show's chart copies the plan's 8 seats.
        Assert.Equal(8, Rows("SELECT * FROM SC_Hamlet_0 WHERE KnownAs<>'$COUNTER$'").Count)
        Assert.StartsWith("Remove / Modify SHOWS|Hamlet ", shows.frmHeadLbl.Text & "|" & shows.ShowList.Text)
        shows.ExitButn.PerformClick()
        ' A name that differs only in case counts as a duplicate.
        Assert.Equal("A show with this name already exists!...", Dialogs.Run(Sub() NewShowForm("HAMLET").AddShowButn.PerformClick()).Single().Text)
    End Sub

    <Fact>
    Public Sub PriceModelsAreAddedModifiedAndRemovedWithTheirMessages()
        ' Opening price models in a project with no shows gives this message, but the form still
        ' opens and is closed next.
        Assert.Equal("There are NO SHOWS entered into this project yet....", Dialogs.Run(Sub() window.mnuPModles.PerformClick()).Single().Text)
        frmPriceModels.form.ExitButn.PerformClick()
        Dim shows = AddShow("Lear")
        window.mnuPModles.PerformClick()
        ' Opened from the menu, no show is selected, so the add is refused.
        Assert.Equal("Please select a SHOW...", AddModel(frmPriceModels.form, "Front", "35", "20").Single().Text)
        frmPriceModels.form.ExitButn.PerformClick()

        shows.AssignPricesButn.PerformClick()
        Dim models = frmPriceModels.form
        Assert.StartsWith("Lear ", models.ShowNamesList.Text)
        Assert.StartsWith("You have forgotten to enter a price model description", AddModel(models, "", "35", "20").Single().Text)
        Assert.Equal("You have entered a Price for a category with out a title...", AddModel(models, "Front", "35", "20", "5").Single().Text)
        ' Child priced 0 raises a warning, but the "Yes" reply adds Front anyway, stored as 35 and
        ' 0.
        Assert.StartsWith("You may have forgotten to enter a non-zero value for the Category: 'Child'", AddModel(models, "Front", "35", "0", "").Single().Text)
        AddModel(models, "Rear", "25", "15")
        models.ListBox1.SelectedIndex = 1
        Assert.Equal({"25", "15", "Rear"}, {Boxes(models, "CatText")(1).Text, Boxes(models, "CatText")(2).Text, models.PrMDescModText.Text})
        Boxes(models, "CatText")(1).Text = "27.5"
        models.PrMDescModText.Text = "Rear Stalls"
        models.ModifyButn.PerformClick()
        ' Models are read in ModelID order as "id description price1 price2".
        Dim stored = Function() Rows("SELECT * FROM PriceModels_Lear ORDER BY ModelID").Cast(Of DataRow).Select(Function(r) r("ModelID") & " " & r("Description") & " " & r("Category1") & " " & r("Category2")).ToArray()
        Assert.Equal({"1 Front 35 0", "2 Rear Stalls 27.5 15"}, stored())
        Assert.Equal({"Adult", "Child"}, Rows("SELECT * FROM PrModelCategoryNames_Lear").Cast(Of DataRow).Single().ItemArray.Skip(1).Take(2))
        models.ListBox1.SelectedIndex = 0
        ' Removing Front renumbers what is left, so Rear Stalls becomes ModelID 1.
        models.RemoveButn.PerformClick()
        Assert.Equal("1 Rear Stalls 27.5 15", stored().Single())
        ' A model priced all zero keeps its place in the reloaded list, which is its ModelID.
        AddModel(models, "Comp", "0", "0")
        ' Raising the event reloads the model list from the table. Comp then appears at index 1,
        ' matching its ModelID of 2.
        Dialogs.Raise(models.ShowNamesList, "SelectedIndexChanged", EventArgs.Empty)
        models.ListBox1.SelectedIndex = 1
        Assert.Equal("Comp", models.PrMDescModText.Text)
        Assert.Equal(("Price Models Assigned!", "Please proceed with assigning price codes to the seats ..."), Dialogs.Run(Sub() models.ExitButn.PerformClick()).Single())
        ' Closing the price-model window enables assigning models to seats.
        Assert.True(models.IsDisposed AndAlso shows.AssignPrModelButn.Enabled)
    End Sub

    <Fact>
    Public Sub SeatsTakeModelsBySectionRowAndSelectionAndSavingPricesTheShow()
        Dim shows = ModelledShow("Lear")
        shows.AssignPricesButn.PerformClick()
        AddModel(frmPriceModels.form, "Box", "50", "40")
        Dialogs.Run(Sub() frmPriceModels.form.ExitButn.PerformClick())
        shows.AssignPrModelButn.PerformClick()
        Dim assign = frmAssignPR.form
        Assert.Equal(3, assign.PrModelList.Items.Count)
        ' Highlighting Balcony and applying the third model (Box) gives row 2 model 3. Row 1 then
        ' gets Rear, 2, by row. The selected seat at column 40 then gets Front, 1. The result
        ' reads 2,2,2,1,3,3,3,3.
        assign.SectionList.SelectedIndex = 0
        assign.HilightSectionButn.PerformClick()
        assign.PrModelList.SelectedIndex = 2
        assign.Button1.PerformClick()
        assign.TabControl1.SelectedIndex = 1
        assign.PrModelList.SelectedIndex = 1
        assign.Button3.PerformClick()
        assign.TabControl1.SelectedIndex = 2
        PointAt(assign.mainPicture, 1, 40)
        Click(assign.ImgMagnify)
        assign.PrModelList.SelectedIndex = 0
        assign.AssignBySelectionButn.PerformClick()
        Assert.StartsWith("You have not Saved Your Work", Dialogs.Run(Sub() assign.ExitButn.PerformClick(), "No").Single().Text)
        Assert.Equal(("Price Models Have Been Assigned!", "This Seating Chart Has Been Updated!"), Dialogs.Run(Sub() assign.SaveWorkButn.PerformClick()).Single())
        Assert.Equal({"2", "2", "2", "1", "3", "3", "3", "3"}, PriceModels("Lear_0"))
        ' Saving the assignment moves the show's working name from Lear_0 to Lear_1.
        Assert.Equal("Lear_1", Rows("SELECT * FROM theShows").Cast(Of DataRow).Single()("theShows"))
        Assert.Equal("You may now proceed to add Performances", Dialogs.Run(Sub() assign.ExitButn.PerformClick()).Single().Text)
        Assert.True(shows.Frame2.Visible)
        Assert.Equal("1", shows.ShowList.Text.Split("|"c)(1))
    End Sub

    <Fact>
    Public Sub CopyingAnotherShowsPatternNeedsAsManyModels()
        PricedShow("Lear").ExitButn.PerformClick()
        ModelledShow("Macbeth", models:=1).AssignPrModelButn.PerformClick()
        frmAssignPR.form.TabControl1.SelectedIndex = 3
        frmAssignPR.form.AssignByShowList.SelectedIndex = 0
        ' Copying Lear's pattern needs the same number of models. Lear has two and Macbeth one, so
        ' the copy is refused.
        Assert.StartsWith("The number of Price Models for the show: Lear does not match", Dialogs.Run(Sub() frmAssignPR.form.GoButn.PerformClick()).Single().Text)
        Dialogs.Run(Sub() frmAssignPR.form.ExitButn.PerformClick(), "Yes")
        frmShows.form.ExitButn.PerformClick()
        ModelledShow("Othello").AssignPrModelButn.PerformClick()
        frmAssignPR.form.TabControl1.SelectedIndex = 3
        frmAssignPR.form.AssignByShowList.SelectedIndex = 0
        Assert.StartsWith("This will copy the Pricing Model seat assignment pattern from Lear", Dialogs.Run(Sub() frmAssignPR.form.GoButn.PerformClick(), "Yes").Single().Text)
        Assert.Equal({"1", "1", "1", "1", "2", "2", "2", "2"}, PriceModels("Othello_0"))
        ' Othello is ShowID 3 because Macbeth kept ShowID 2. The copy sets Othello's models and
        ' moves its name to Othello_1.
        Assert.Equal("Othello_1", Rows("SELECT * FROM theShows WHERE ShowID=3").Cast(Of DataRow).Single()("theShows"))
    End Sub

    <Fact>
    Public Sub PerformancesAreAddedSelectedUpdatedAndRemovedAndGoWithTheirShow()
        Dim shows = PricedShow("Lear")
        shows.PerfDateAdd.Text = "13/45/26"
        Assert.Equal("Please re-enter the Performance Date as: MM/DD/YY", Dialogs.Run(Sub() shows.AddPerfButn.PerformClick()).Single().Text)
        For Each perf In {"06/15/26 07:30 PM", "06/20/26 02:00 PM"}
            ' Each entry is split into an MM/DD/YY date and a time item.
            shows.PerfDateAdd.Text = perf.Substring(0, 8)
            shows.PerfTimeAdd.SelectedItem = perf.Substring(9)
            shows.ADDGAChk.Checked = True
            shows.AddPerfButn.PerformClick()
        Next
        ' The fields still hold the second performance, so adding it again is refused.
        Assert.Equal("This Performance already exists...", Dialogs.Run(Sub() shows.AddPerfButn.PerformClick()).Single().Text)
        Assert.Equal(2, shows.PerfList.Items.Count)
        ' The chart for the added performances carries the show's pattern, 1,1,1,1,2,2,2,2.
        Assert.Equal({"1", "1", "1", "1", "2", "2", "2", "2"}, PriceModels("Lear_2"))
        shows.PerfList.SelectedIndex = 0
        Assert.StartsWith("Mon Jun 15, 2026  07:30 PM ", shows.PerfList.Text)
        Assert.Equal(("06/15/26", "07:30 PM", True), (shows.PerfDateMod.Text, shows.PerfTimeMod.Text, shows.MODGAChk.Checked))
        shows.PerfDateMod.Text = "06/20/26"
        shows.PerfTimeMod.SelectedItem = "02:00 PM"
        ' Moving the first performance onto the second one's date and time is refused.
        Assert.Equal("This Performance (Sat Jun 20, 2026  02:00 PM) ALREADY EXISTS!", Dialogs.Run(Sub() shows.UpdatePerfButn.PerformClick()).Single().Text)
        shows.PerfTimeMod.SelectedItem = "07:30 PM"
        shows.PerfDateMod.Text = "06/16/26"
        shows.MODGAChk.Checked = False
        Assert.Equal("Performance Updated!", Dialogs.Run(Sub() shows.UpdatePerfButn.PerformClick(), "OK").Last().Text)
        ' The update stores the new date and the cleared general-admission flag.
        Assert.Equal("6/16/2026 7:30:00 PM False", Rows("SELECT * FROM Lear WHERE PerfID=1").Cast(Of DataRow).Select(Function(r) r("Performances") & " " & CBool(r("GeneralAdmission"))).Single())
        shows.PerfList.SelectedIndex = 1
        Assert.Equal("Performance Removed!", Dialogs.Run(Sub() shows.RemovePerfButn.PerformClick(), "Yes").Last().Text)
        Assert.Equal(1, shows.PerfList.Items.Count)
        Assert.Equal(1, Rows("SELECT * FROM Lear").Count)
        ' SC_Lear_2 is no longer found once the second performance is removed.
        Assert.Null(theDBClass.getDatasetSubset(1, "SELECT * FROM SC_Lear_2", ""))

        ' Removing the show leaves theShows empty and drops every table whose name contains Lear.
        Dialogs.Run(Sub() shows.RemoveShowButn.PerformClick(), "Yes")
        Assert.Null(theDBClass.getDataset(1, "theShows", ""))
        Assert.Null(theDBClass.getDatasetSubset(1, "SELECT name FROM sqlite_master WHERE name LIKE '%Lear%'", ""))
    End Sub

    <Fact>
    Public Sub ASingleShowLoadsOnOpenThenIsUpdatedAndRemoved()
        AddShow("Lear").ExitButn.PerformClick()
        ' Opening Shows for a show with no price models warns, then loads that single show into
        ' the fields.
        Assert.StartsWith("You must assign Price Models to this Show's Seats", Dialogs.Run(Sub() window.mnuShows.PerformClick()).Single().Text)
        Dim shows = frmShows.form
        Assert.Equal({"Lear the Play", "5/1/2026", "DEFAULT"}, {shows.TicketNameText.Text, shows.GoOnSaleText.Text, shows.TicketTemplate.Text.Split("|"c)(0).Trim()})
        shows.GoOnSaleText.Text = "never"
        Assert.Equal("The GOES ON SALE Date appears invalid.", Dialogs.Run(Sub() shows.UpdateShowButn.PerformClick()).Single().Text)
        shows.GoOnSaleText.Text = "06/01/26"
        shows.SSTF1.Text = "Presented by Us"
        shows.AlwaysOptionD.Checked = True
        ' The update stores the new sale date, the ticket text and useALWAYSFEE as False.
        Assert.Equal("Update Complete!", Dialogs.Run(Sub() shows.UpdateShowButn.PerformClick()).Single().Text)
        Dim row = Rows("SELECT * FROM theShows").Cast(Of DataRow).Single()
        Assert.Equal("Presented by Us 6/1/2026 False", row("ShowTicketField1") & " " & row("GoesOnSale") & " " & CBool(row("useALWAYSFEE")))
        Assert.StartsWith("You are about to remove all references to: Lear", Dialogs.Run(Sub() shows.RemoveShowButn.PerformClick(), "Yes").Single().Text)
        Assert.Null(theDBClass.getDataset(1, "theShows", ""))
        ' Once its last show is removed, the form goes back to its add mode.
        Assert.Equal("Add a New Show", shows.frmHeadLbl.Text)
    End Sub

    <Fact>
    Public Sub ProofTicketPrintsTheTemplateWithSampleData()
        Dim shows = PricedShow("Lear", performance:="06/15/26")
        ' Stdout is redirected and always restored. The proof prints page lines there.
        Dim out As New StringWriter(), stdout = Console.Out
        Console.SetOut(out)
        Try
            shows.proofButn.PerformClick()
        Finally
            Console.SetOut(stdout)
        End Try
        Dim lines = out.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal("ViewPro print page 1 of 1", lines(0))
        ' Each line after the page header is "label: value". The time is 08:00 PM, and the seat,
        ' section and price are sample values.
        Assert.Equal({"Lear the Play", "Monday June 15, 2026", "08:00 PM", "Balcony", "AA101", "$35.00"}, lines.Skip(1).Select(Function(l) l.Substring(l.IndexOf(": ") + 2)))
        Assert.True(shows.Enabled)
    End Sub

    <Fact>
    Public Sub RenamingAShowRenamesItsTablesAndItsRow()
        Dim shows = PricedShow("Lear", performance:="06/15/26")
        shows.ExitButn.PerformClick()
        Dim rename As New frmShowNameChange()
        rename.Show()
        ' GO checks the selection, then the new name, then forbidden characters, in that order.
        Assert.Equal("Please select a previously defined show from the list...", Dialogs.Run(Sub() rename.GOButn.PerformClick()).Single().Text)
        rename.showList.SelectedIndex = 0
        Assert.Equal("Please enter a replacement name in the box...", Dialogs.Run(Sub() rename.GOButn.PerformClick()).Single().Text)
        rename.newNametext.Text = "Mac.beth"
        Assert.StartsWith("Please do not use any of these", Dialogs.Run(Sub() rename.GOButn.PerformClick()).Single().Text)
        rename.newNametext.Text = "Macbeth"
        Assert.Equal("Show Name Change Complete!", Dialogs.Run(Sub() rename.GOButn.PerformClick(), "OK").Last().Text)
        ' The row keeps the _1 suffix under the new name, and the ticket name becomes Macbeth too.
        Assert.Equal("Macbeth_1 Macbeth", Rows("SELECT * FROM theShows").Cast(Of DataRow).Select(Function(r) r("theShows") & " " & r("ShowTicketName")).Single())
        HasTables("Macbeth", "PriceModels_Macbeth", "PrModelCategoryNames_Macbeth", "SC_Macbeth_0", "SC_Macbeth_1")
        ' No table still has Lear in its name.
        Assert.Null(theDBClass.getDatasetSubset(1, "SELECT name FROM sqlite_master WHERE name LIKE '%Lear%'", ""))
        rename.ExitButn.PerformClick()
        Assert.True(rename.IsDisposed)
    End Sub
End Class
