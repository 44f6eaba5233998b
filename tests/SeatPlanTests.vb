Imports DorteVia

''' <summary>Seat plans: the wizard frmMakeSC (new and edit), Theater Sections and Comp Seat Categories.</summary>
Public Class SeatPlanTests
    Implements IClassFixture(Of DorteViaData)

    ' Shown once (splash, grace key): MDI children load only in a shown main window.
    Private Shared window As frmMain

    ''' <summary>
    ''' The window is shared across tests and shown only on the first construction, so the splash
    ''' and grace-key prompts are answered once. Both tables are emptied before each test, so every
    ''' test starts with no seat plans and no sections.
    ''' </summary>
    Public Sub New(ByVal data As DorteViaData)
        If window Is Nothing Then
            window = New frmMain()
            Dialogs.Run(Sub() window.Show())
        End If
        frmMain.Form = window
        theDBClass.doMTProjectExecute("DELETE FROM SeatPlans")
        theDBClass.doMTProjectExecute("DELETE FROM TheaterSections")
    End Sub

    ''' <summary>Points at the seat in the shown block's row and column (1-based) and clicks it; right = block select.</summary>
    Private Shared Sub ClickSeat(ByVal plan As frmMakeSC, ByVal row As Integer, ByVal col As Integer, Optional ByVal right As Boolean = False)
        ' The pointer position is worked out from the row and column. For row 1, column 34 it is x
        ' = 12*35+5 = 425 and y = 14*1+5 = 19. The press and click then go to the magnifier, which
        ' acts on the seat under the last pointer position, so the move must come first.
        Dialogs.Raise(plan.mainPicture, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 12 * (col + 1) + 5, 14 * row + 5, 0))
        Dialogs.Raise(plan.ImgMagnify, "MouseDown", New MouseEventArgs(If(right, MouseButtons.Right, MouseButtons.Left), 1, 1, 1, 0))
        Dialogs.Raise(plan.ImgMagnify, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' This maps a 1-based row and column onto the flat ctlImage array, with 75 entries per row.
    ''' Row 1, column 35 is index 35, and row 2, column 1 is index 76.
    ''' </summary>
    Private Shared Function Seat(ByVal row As Integer, ByVal col As Integer) As ctlImage_Type
        Return ctlImage((row - 1) * 75 + col)
    End Function

    Private Shared Function Rows(ByVal sql As String) As DataRowCollection
        Return theDBClass.getMT_ProjectTbl(sql).Tables(0).Rows
    End Function

    ''' <summary>
    ''' The section is inserted, then read back by its description to get the generated SectionID.
    ''' If the name is already there, the first matching row is returned.
    ''' </summary>
    Private Shared Function Section(ByVal name As String) As Integer
        theDBClass.doMTProjectExecute("INSERT INTO TheaterSections (SectionDesc) VALUES ('" & name & "')")
        Return Rows("SELECT * FROM TheaterSections WHERE SectionDesc='" & name & "'")(0)("SectionID")
    End Function

    ''' <summary>An empty and a bad name are refused with their messages; then the names are added.</summary>
    Private Shared Sub RefuseBadNamesThenAdd(ByVal box As TextBox, ByVal add As Button, ByVal emptySays As String, ByVal ParamArray names As String())
        ' With no replies, each click must raise exactly one message box. The empty name must give
        ' the caller's message, and a name containing ';' must give the forbidden-characters
        ' warning. After that, each good name is added without any box being checked.
        box.Text = ""
        Assert.Equal(emptySays, Dialogs.Run(Sub() add.PerformClick()).Single().Text)
        box.Text = "Bad;Name"
        Assert.StartsWith("Please do not use any of these", Dialogs.Run(Sub() add.PerformClick()).Single().Text)
        For Each name In names
            box.Text = name
            add.PerformClick()
        Next
    End Sub

    ''' <summary>
    ''' The new-plan menu opens the wizard, and RefreshViewButn draws the first block. Until then
    ''' there are no seats for ClickSeat or Seat to reach.
    ''' </summary>
    Private Function NewPlan() As frmMakeSC
        window.mnuNewPlan.PerformClick()
        frmMakeSC.form.RefreshViewButn.PerformClick()
        Return frmMakeSC.form
    End Function

    ''' <summary>Row 1 keeps 10 centred seats (columns 34-43): 34 is ADA, 35 in section Stalls, 43 on aisle A, named A1..A10; row 2 is removed.</summary>
    Private Function MakeAndSavePlan(ByVal name As String) As frmMakeSC
        ' The section is created before the wizard opens, so that it is item 0 of the wizard's
        ' SectionList.
        Dim stalls = Section("Stalls")
        Dim plan = NewPlan()
        ' Each DoSeatsButn click lays out the current row and then moves on. Ten keeps columns
        ' 34-43, and the following 0 removes all of row 2.
        plan.NumbText.Text = "10"
        plan.DoSeatsButn.PerformClick()
        plan.NumbText.Text = "0"
        plan.DoSeatsButn.PerformClick()
        plan.TabControl1.SelectedIndex = 1
        ' Each tab needs its own seat selection. The ADA mark, the section and the aisle each act
        ' on the seat clicked after their tab is chosen.
        ClickSeat(plan, 1, 34)
        plan.ADAButn.PerformClick()
        plan.TabControl1.SelectedIndex = 2
        ClickSeat(plan, 1, 35)
        plan.SectionList.SelectedIndex = 0
        plan.AssignBySelectionButn.PerformClick()
        plan.TabControl1.SelectedIndex = 4
        ClickSeat(plan, 1, 43)
        plan.AisleIndText.Text = "A"
        plan.Button1.PerformClick()
        plan.TabControl1.SelectedIndex = 3
        ' A left click on 34 and a right click on 43 select the run, which GO numbers from A1
        ' upward. Seat 34 then reads "$ADA$A1", so the ADA marker is kept in front of the new
        ' name.
        ClickSeat(plan, 1, 34)
        ClickSeat(plan, 1, 43, right:=True)
        plan.StartWithText.Text = "A1"
        Dialogs.Run(Sub() plan.GOButn.PerformClick(), "OK")
        plan.TabControl1.SelectedIndex = 5
        ' Without a reply, the first save raises a single box and saves nothing. The second save
        ' first offers "a/b", which is refused with the forbidden-characters message, then
        ' acknowledges with OK and gives the real name.
        Assert.Single(Dialogs.Run(Sub() plan.SaveWorkButn.PerformClick()))
        Dim said = Dialogs.Run(Sub() plan.SaveWorkButn.PerformClick(), "a/b", "OK", name)
        Assert.StartsWith("Please do not use any of these", said(1).Text)
        Assert.Equal("This Seating Plan (" & name & ") Has Been Saved!", said.Last().Text)
        Assert.Equal(stalls, Seat(1, 35).SectionID)
        Return plan
    End Function

    <Fact>
    Public Sub NewPlanLaysOutRowsNamesSeatsAndSaves()
        ' The seat count is 2560 = 2700 - 65 - 75. Row 1 loses 65 of its 75 seats, and row 2 loses
        ' all 75.
        Dim plan = MakeAndSavePlan("Main Hall")
        Assert.Equal("Seating For: 2560", plan.SeatsLbl.Text)
        ' The plan name is stored upper-cased. The per-plan table is still reached with the name
        ' as typed, because SQLite matches table names without regard to case.
        Assert.Equal("MAIN HALL", Rows("SELECT * FROM SeatPlans").Cast(Of DataRow).Single()("planName"))
        Dim seats = Rows("SELECT * FROM [SEAT_PLAN_Main Hall] ORDER BY Seats").Cast(Of DataRow).ToDictionary(Function(r) CStr(r("Seats")))
        Assert.Equal(2700, seats.Count)
        ' Removed seats keep their R###C### key, with KnownAs set to $REMOVE$. Column 33 lies
        ' outside the ten kept, and row 2 was emptied.
        Assert.Equal({"$REMOVE$", "$ADA$A1", "A2", "A10", "$REMOVE$"}, {"R001C033", "R001C034", "R001C035", "R001C043", "R002C050"}.Select(Function(s) seats(s)("KnownAs")))
        ' The aisle letter "A" is stored as 1. The aisle test shows "b" becoming 2.
        Assert.Equal(1, seats("R001C043")("AisleIndicator"))
        Dim chart = Rows("SELECT * FROM [SC_Main Hall_0]")
        Assert.Equal({"R001_010", "R001C034"}, {chart(0)("Seats"), chart(1)("Seats")})
        ' Both the chart and the package table hold 35 rows beyond the 2560 seats. The chart's
        ' first row, R001_010, comes before the seats.
        Assert.Equal(2560 + 35, chart.Count)
        Assert.Equal(2560 + 35, Rows("SELECT * FROM [SC_PKG_Main Hall]").Count)
        plan.Dispose()
    End Sub

    <Fact>
    Public Sub SecondPlanIsRefusedWhileTheLicenceRunsOnItsGraceKey()
        ' The first plan uses up the single plan allowed while the licence runs on the grace key.
        ' Saving a second plan is refused, and no row is added.
        MakeAndSavePlan("First").Dispose()
        Dim plan = NewPlan()
        plan.TabControl1.SelectedIndex = 5
        Assert.Equal("Sorry, You may only have 1 Seating Plan while using ZALVINIA FREE", Dialogs.Run(Sub() plan.SaveWorkButn.PerformClick()).Single().Text)
        Assert.Equal(1, Rows("SELECT * FROM SeatPlans").Count)
        ' Exiting with unsaved work asks to confirm, and "Yes" closes the wizard.
        Dialogs.Run(Sub() plan.ExitButn.PerformClick(), "Yes")
    End Sub

    <Fact>
    Public Sub StepOneKeepsACentredSeatCountPerRowInTheChosenCapacityAndRevertRestoresARow()
        Dim plan = NewPlan()
        plan.NumbText.Text = "76"
        ' 76 exceeds the 75 items in a row, so it is refused.
        Assert.Equal("You have asked to create more seats than there are items in this row.", Dialogs.Run(Sub() plan.DoSeatsButn.PerformClick()).Single().Text)
        plan.NumbText.Text = "11"
        ' Pressing Enter in the count box does the same as DoSeatsButn.
        Dialogs.Raise(plan.NumbText, "KeyPress", New KeyPressEventArgs(ChrW(13)))
        ' Eleven centred seats occupy columns 33-43, and columns 32 and 44 are removed. Kept seats
        ' are renamed from R###C### to R###S###. The count becomes 2700 - 64 = 2636, and the row
        ' scroll has moved on to row 2.
        Assert.Equal({"$REMOVE$", "R001S033", "R001S043", "$REMOVE$"}, {32, 33, 43, 44}.Select(Function(c) Seat(1, c).KnownAs))
        Assert.Equal("Seating For: 2636", plan.SeatsLbl.Text)
        Assert.Equal(2, plan.RowScroll.Value)
        ' Revert acts on the row shown by RowScroll. Going back to row 1 restores its R001C###
        ' names and the count of 2700.
        plan.RowScroll.Value = 1
        plan.RevertButn.PerformClick()
        Assert.Equal(("R001C032", "Seating For: 2700"), (Seat(1, 32).KnownAs, plan.SeatsLbl.Text))
        ' The second capacity choice enables block 2 only. In block 2, flat index 2776 (row 38,
        ' column 1 by the Seat mapping) is named for column 76, so column numbers continue past
        ' the first block's 75.
        plan.TotCap.SelectedIndex = 1
        Assert.True(plan.QuadButn2.Enabled And Not plan.QuadButn3.Enabled)
        plan.QuadButn2.PerformClick()
        plan.NumbText.Text = "0"
        plan.DoSeatsButn.PerformClick()
        Assert.Equal(("2", "$REMOVE$", "R038S076", "Seating For: 5325"), (plan.QLbl.Text, ctlImage(2775).KnownAs, ctlImage(2776).KnownAs, plan.SeatsLbl.Text))
        Dialogs.Run(Sub() plan.ExitButn.PerformClick(), "Yes")
    End Sub

    <Fact>
    Public Sub StepsTwoThreeAndFiveMarkSectionAndAisleTheSelectedSeats()
        Dim front = Section("Front"), back = Section("Back")
        Dim plan = NewPlan()
        plan.TabControl1.SelectedIndex = 1
        ClickSeat(plan, 3, 1)
        plan.ADAButn.PerformClick()
        ClickSeat(plan, 3, 2)
        plan.ObstructButn.PerformClick()
        ClickSeat(plan, 3, 3)
        plan.RemoveButn.PerformClick()
        ' The Tag prefix records each mark: N3 is ADA, N8 is obstructed, N2 is removed.
        ' BacktoSeatButn resets both the tag and the name to the plain seat.
        Assert.Equal({"N3$ADA$", "N8$OBS$", "N2$REMOVE$"}, {1, 2, 3}.Select(Function(c) Seat(3, c).Tag & Seat(3, c).KnownAs))
        ClickSeat(plan, 3, 3)
        plan.BacktoSeatButn.PerformClick()
        Assert.Equal("N0R003C003", Seat(3, 3).Tag & Seat(3, 3).KnownAs)

        plan.TabControl1.SelectedIndex = 2
        ' The list is filled from TheaterSections. Entries are found with FindString, so the tests
        ' do not depend on their order.
        Assert.Equal(2, plan.SectionList.Items.Count)
        ClickSeat(plan, 4, 1)
        ' A right click after a left click selects the rectangle between them. From (4,1) to (5,3)
        ' that covers both rows. Seat (8,3) lies outside the second block, so it keeps SectionID
        ' 0.
        ClickSeat(plan, 5, 3, right:=True)
        plan.SectionList.SelectedIndex = plan.SectionList.FindString("Front")
        plan.AssignBySelectionButn.PerformClick()
        ClickSeat(plan, 7, 1)
        ClickSeat(plan, 8, 2, right:=True)
        plan.SectionList.SelectedIndex = plan.SectionList.FindString("Back")
        plan.AssignBySelectionButn.PerformClick()
        Assert.Equal({front, front, back, back, 0}, {Seat(4, 1), Seat(5, 3), Seat(7, 1), Seat(8, 2), Seat(8, 3)}.Select(Function(s) s.SectionID))
        ClickSeat(plan, 9, 1)
        plan.CancelSelectionButn.PerformClick()
        ' Cancelling the selection returns the seat's tag to N0, so a clicked seat carries a
        ' non-zero tag until then.
        Assert.Equal("N0", Seat(9, 1).Tag)

        plan.TabControl1.SelectedIndex = 4
        ClickSeat(plan, 7, 1)
        plan.AisleIndText.Text = "1"
        ' A digit is refused as an aisle indicator. A lowercase "b" is accepted and stored as 2 on
        ' the seat's PrModel.
        Assert.Equal("Please use an Aisle Indicator like, 'A', 'B', 'C', or 'D'...", Dialogs.Run(Sub() plan.Button1.PerformClick()).Single().Text)
        plan.AisleIndText.Text = "b"
        plan.Button1.PerformClick()
        Assert.Equal(2, Seat(7, 1).PrModel)

        ' ViewLiveButn toggles the view, and its caption alternates between "Go Back" and
        ' "Actual".
        plan.ViewLiveButn.PerformClick()
        Assert.Equal("Go Back", plan.ViewLiveButn.Text)
        plan.ViewLiveButn.PerformClick()
        Assert.Equal("Actual", plan.ViewLiveButn.Text)
        Dialogs.Run(Sub() plan.ExitButn.PerformClick(), "Yes")
    End Sub

    <Fact>
    Public Sub StepFourNamesOneSeatOrANumberedRunAndRefusesBadNames()
        Dim plan = NewPlan()
        plan.TabControl1.SelectedIndex = 3
        ClickSeat(plan, 1, 1)
        plan.KnownAsText.Text = "9Z"
        ' A name must start with a letter, so "9Z" is refused.
        Assert.StartsWith("The seat designator MUST BEGIN with a letter", Dialogs.Run(Sub() plan.AssignKnownAsButn.PerformClick()).Single().Text)
        plan.KnownAsText.Text = "Z1"
        ' With ThenGoOptR checked, naming a seat also puts "2" first in ListBox1.
        plan.ThenGoOptR.Checked = True
        plan.AssignKnownAsButn.PerformClick()
        Assert.Equal(("Z1", "2"), (Seat(1, 1).KnownAs, plan.ListBox1.Items(0)))
        plan.Button2.PerformClick()

        plan.StartWithText.Text = "C1"
        ' GO with no seat selected is refused. Only the last of the boxes raised is checked.
        Assert.StartsWith("You must 'select' the seats", Dialogs.Run(Sub() plan.GOButn.PerformClick(), "OK").Last().Text)
        ClickSeat(plan, 2, 1)
        ' A block selection must stay within one row. Once the left click on row 2 is followed by
        ' a right click on row 3, that selection is refused.
        Assert.StartsWith("'Block Seat Selection' across rows", Dialogs.Run(Sub() ClickSeat(plan, 3, 5, right:=True)).Single().Text)
        ClickSeat(plan, 2, 5, right:=True)
        For Each bad In {"1B", ""}
            plan.StartWithText.Text = bad
            Assert.StartsWith("The seat designator MUST BEGIN with a letter", Dialogs.Run(Sub() plan.GOButn.PerformClick()).Single().Text)
        Next
        ' The run is numbered from B10 at its right end, stepping by 2 toward the left. Column 5
        ' gets B10, 4 gets B12, 3 gets B14, 2 gets B16 and 1 gets B18. The confirmation's second
        ' paragraph names B12 as the next seat.
        plan.StartWithText.Text = "B10"
        plan.BeginR.Checked = True
        plan.IncrOpt2.Checked = True
        Assert.Equal("The Next SELECTED SEAT to its LEFT will be assigned: B12", Dialogs.Run(Sub() plan.GOButn.PerformClick(), "OK").Single().Text.Split({vbCrLf & vbCrLf}, StringSplitOptions.None)(1))
        Assert.Equal({"B18", "B16", "B10"}, {1, 2, 5}.Select(Function(c) Seat(2, c).KnownAs))

        ' In block 2 a run is picked from its right end too.
        plan.TotCap.SelectedIndex = 1
        ' In block 2, a left click on column 5 and then a right click on column 1 raise no box.
        ' ListBox1 then lists five entries.
        plan.QuadButn2.PerformClick()
        ClickSeat(plan, 2, 5)
        Assert.Empty(Dialogs.Run(Sub() ClickSeat(plan, 2, 1, right:=True)))
        Assert.Equal(5, plan.ListBox1.Items.Count)
        Dialogs.Run(Sub() plan.ExitButn.PerformClick(), "Yes")
    End Sub

    <Fact>
    Public Sub EditPlanBringsBackTheSavedSeatsSavesChangesAndWarnsOfUnsavedWork()
        MakeAndSavePlan("Main Hall").Dispose()
        ' A second plan, as one made under a full licence
        theDBClass.doMTProjectExecute("INSERT INTO SeatPlans (planName) VALUES ('ANNEX')")
        theDBClass.doMTProjectExecute("CREATE TABLE [SEAT_PLAN_ANNEX] AS SELECT * FROM [SEAT_PLAN_MAIN HALL]")
        window.mnuEditPlan.PerformClick()
        Dim plan = frmMakeSC.form
        Assert.Equal({"ANNEX", "MAIN HALL"}, plan.SeatPlanList.Items.Cast(Of String))
        ' Refreshing before a plan is picked only raises the reminder.
        Assert.Equal("Please select a seating plan to edit from the dropdown list.", Dialogs.Run(Sub() plan.RefreshViewButn.PerformClick()).Single().Text)
        plan.SeatPlanList.SelectedIndex = 1
        plan.RefreshViewButn.PerformClick()
        ' Loading the plan rebuilds the tags from the saved names. $REMOVE$ gives N2, a $ADA$
        ' prefix gives N3, and an ordinary name gives N0.
        Assert.Equal({"N2$REMOVE$", "N3$ADA$A1", "N0A2", "N2$REMOVE$"}, {Seat(1, 33), Seat(1, 34), Seat(1, 35), Seat(2, 1)}.Select(Function(s) s.Tag & s.KnownAs))
        Assert.Equal((1, CInt(Rows("SELECT * FROM TheaterSections")(0)("SectionID"))), (Seat(1, 43).PrModel, Seat(1, 35).SectionID))
        Assert.Equal("Seating For: 2560", plan.SeatsLbl.Text)

        plan.TabControl1.SelectedIndex = 3
        ClickSeat(plan, 1, 35)
        plan.KnownAsText.Text = "B2"
        plan.AssignKnownAsButn.PerformClick()
        ' Changing the selected plan after an edit asks first. Answering "No" keeps MAIN HALL
        ' selected, with the unsaved name B2.
        Assert.StartsWith("You have made changes without saving them", Dialogs.Run(Sub() plan.SeatPlanList.SelectedIndex = 0, "No").Single().Text)
        Assert.Equal((1, "B2"), (plan.SeatPlanList.SelectedIndex, Seat(1, 35).KnownAs))
        ' Declining to leave with unsaved work switches to the save tab, index 5.
        Assert.StartsWith("You have not Saved Your Work", Dialogs.Run(Sub() plan.ExitButn.PerformClick(), "No").Single().Text)
        Assert.Equal(5, plan.TabControl1.SelectedIndex)
        Assert.Equal("This Seating Plan (MAIN HALL) Has Been Saved!", Dialogs.Run(Sub() plan.SaveWorkButn.PerformClick()).Single().Text)
        Assert.Equal("B2", Rows("SELECT * FROM [SEAT_PLAN_MAIN HALL] WHERE Seats='R001C035'")(0)("KnownAs"))
        ' After a save, Exit asks nothing, disposes the wizard and re-enables the plan menu.
        Assert.Empty(Dialogs.Run(Sub() plan.ExitButn.PerformClick()))
        Assert.True(plan.IsDisposed AndAlso window.mnuPlan.Enabled)
    End Sub

    <Fact>
    Public Sub SectionsAreAddedLoadedUpdatedAndRemoved()
        window.mnuSection.PerformClick()
        Dim sections = frmSections.Form
        RefuseBadNamesThenAdd(sections.NewText, sections.ADDSecButn, "Please enter a SECTION NAME", "Orchestra", "Balcony")
        sections.sectionList.SelectedIndex = 1
        ' Double-clicking a section copies its name into the modify box and enables Update and
        ' Delete.
        Dialogs.Raise(sections.sectionList, "DoubleClick", EventArgs.Empty)
        Assert.True(sections.SectionMODText.Text = "Balcony" AndAlso sections.UpdateSecButn.Enabled AndAlso sections.DelSecButn.Enabled)
        sections.SectionMODText.Text = "Boxes"
        sections.UpdateSecButn.PerformClick()
        sections.sectionList.SelectedIndex = 0
        ' Answering "No" to the removal warning leaves both sections listed.
        Assert.StartsWith("You are about to remove all references to this section name: Orchestra", Dialogs.Run(Sub() sections.DelSecButn.PerformClick(), "No").Single().Text)
        Assert.Equal(2, sections.sectionList.Items.Count)
        Dialogs.Run(Sub() sections.DelSecButn.PerformClick(), "Yes")
        ' Only the renamed Balcony remains, now stored as Boxes. The list entry begins "Boxes "
        ' followed by more text.
        Assert.Equal("Boxes", Rows("SELECT * FROM TheaterSections").Cast(Of DataRow).Single()("SectionDesc"))
        Assert.StartsWith("Boxes ", sections.sectionList.Items(0))
        sections.ExitButn.PerformClick()
        ' Exit clears the shared Form reference as well as closing the window.
        Assert.Null(frmSections.Form)
    End Sub

    <Fact>
    Public Sub CompSeatCategoriesAreAddedRemovedAndSwitchedOn()
        ' A project named Comps is created first. The categories and the CSA setting are then read
        ' through getDatasetSubset(1, ...).
        Dialogs.Run(Sub() window.mnuNewProject.PerformClick(), "OK", "Comps")
        window.mnuCSA.PerformClick()
        Dim csa = frmCSA.Form
        ' A new project starts with comp seats disabled.
        Assert.True(csa.FDisabled.Checked)
        RefuseBadNamesThenAdd(csa.CatText, csa.AddButn, "Please enter a COMP SEAT Category Name", "Staff", "Press")
        csa.CSList.SelectedIndex = 1
        ' Index 1 holds Staff, and answering "Yes" removes it, leaving only Press.
        Assert.StartsWith("You are about to remove this COMP SEAT Category: Staff", Dialogs.Run(Sub() csa.DelButn.PerformClick(), "Yes").Single().Text)
        Assert.Equal("Press", theDBClass.getDatasetSubset(1, "SELECT * FROM CSCategories", "").Tables(0).Rows.Cast(Of DataRow).Single()("CSCategories"))
        csa.FEnabled.PerformClick()
        Assert.Equal("Update Succeeded!", Dialogs.Run(Sub() csa.UpdateButn.PerformClick()).Single().Text)
        Assert.True(CBool(theDBClass.getDatasetSubset(1, "SELECT * FROM CSA", "").Tables(0).Rows(0)("useCSA")))
        csa.ExitButn.PerformClick()
        Assert.Null(frmCSA.Form)
    End Sub
End Class
