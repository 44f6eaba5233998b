Imports System.Drawing
Imports System.IO
Imports DorteVia

''' <summary>The ticket editor's jobs (frmTicketEditor, frmGetImageName), opened from frmMain's menu.</summary>
Public Class TicketTests
    Inherits ShownMainWindow

    Private ReadOnly te As frmTicketEditor

    Public Sub New()
        ' Tests that need an open project replace this value with a project name, after connecting
        ' that project's database.
        thisProject = "NO OPEN PROJECT"
        window.mnuTicketEditor.Enabled = True ' as a login leaves it
        window.mnuTicketEditor.PerformClick()
        ' te is read only after the click has opened the editor, so this line must stay after the
        ' PerformClick.
        te = frmTicketEditor.Form
    End Sub

    ''' <summary>
    ''' Closes the editor through its own exit button before the base class disposes the shared main
    ''' window.
    ''' </summary>
    Public Overrides Sub Dispose()
        te.ExitButn.PerformClick()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex alone loads nothing. The template is loaded by the list's Click
    ''' handler, which the index change does not raise, so the test raises it here.
    ''' </summary>
    Private Sub Pick(ByVal index As Integer)
        te.TicketList.SelectedIndex = index
        Dialogs.Raise(te.TicketList, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Laid-out objects are the editor's TextBoxes that carry a Tag. The Tag's first "|"-separated
    ''' field is an integer, and ordering by it gives a stable order such as the one asserted in the
    ''' first test. TextBoxes without a Tag are left out.
    ''' </summary>
    Private Function Boxes() As List(Of TextBox)
        Return te.Controls.OfType(Of TextBox)().Where(Function(b) b.Tag IsNot Nothing).OrderBy(Function(b) CInt(b.Tag.Split("|")(0))).ToList()
    End Function

    ''' <summary>
    ''' Single throws when no box, or more than one box, shows the text. A missing or duplicated
    ''' object therefore fails the test here.
    ''' </summary>
    Private Function Box(ByVal text As String) As TextBox
        Return Boxes().Single(Function(b) b.Text = text)
    End Function

    ''' <summary>
    ''' Reads the ticket database directly, so saved values are checked apart from what the form
    ''' shows.
    ''' </summary>
    Private Function Rows(ByVal sql As String) As DataRowCollection
        Return theDBClass.getGlbDataset("MT_DBases\Tickets.mdb", sql).Tables(0).Rows
    End Function

    ''' <summary>Loads DEFAULT and selects its seat.</summary>
    Private Function PickSeat() As TextBox
        Pick(0)
        PickSeat = Box("AA 101")
        ' Calls the click handler directly to make the seat the current selection, which the
        ' nudge, delete and format buttons act on.
        te.aTextObject_Click(PickSeat, EventArgs.Empty)
    End Function

    <Fact>
    Public Sub PickingATemplateLaysOutItsObjectsAndKeepsTheObjectList()
        ' Opening the editor leaves its menu item disabled, even though the constructor enabled
        ' it.
        Assert.False(window.mnuTicketEditor.Enabled)
        ' Each list item holds the template name and then "|"-separated data, so only the trimmed
        ' name is compared.
        Assert.Equal({"DEFAULT", "ENVELOPE TICKET"}, te.TicketList.Items.Cast(Of String).Select(Function(s) s.Split("|")(0).Trim()))
        Pick(1)
        Assert.Equal({"6.5", "3.625"}, {te.WidthText.Text, te.HeightText.Text})
        Assert.Equal(5, Boxes().Count)
        Pick(0)
        Assert.Equal({"This Shows Name", "Sunday, September 24, 2004", "8:00PM", "Right Rear", "AA 101", "$$$.$$"}, Boxes().Select(Function(b) b.Text))
        ' Object positions are stored in twips relative to the ticket outline. 4320 twips across
        ' and 1320 down are converted to pixels and added to the outline's origin.
        Assert.Equal(te.TicketOutline.Left + te.PixelsFromTwipsX(4320), Box("AA 101").Left)
        Assert.Equal(te.TicketOutline.Top + te.PixelsFromTwipsY(1320), Box("AA 101").Top)
        Assert.True(Box("This Shows Name").Font.Bold AndAlso Box("This Shows Name").TextAlign = HorizontalAlignment.Center)
        Assert.Equal(28, te.TicketObjList.Items.Count)
        Assert.Contains(te.TicketObjList.Items.Cast(Of String), Function(s) s.StartsWith("Show Specific Field  2"))
    End Sub

    <Fact>
    Public Sub EachObjectShowsItsOwnDescriptionWhereverItStands()
        Pick(0)
        Dim described = Function(label As String)
                            ' Selecting an item fills DescLbl. Matching the label plus a space
                            ' keeps one label from matching a longer one that starts the same way.
                            te.TicketObjList.SelectedItem = te.TicketObjList.Items.Cast(Of String).Single(Function(s) s.StartsWith(label & " "))
                            Return te.DescLbl.Text
                        End Function
        Assert.Equal({"This is the Price Code description, i.e. 'Full Price'", "This is the Service Charge Per Ticket", "A Show Specific Field 4 you assign when creating the show", "A Logo or Image", "A Code 3 of 9 Bar Code"},
                     {"Price Code Desc", "Service Charge / Ticket", "Show Specific Field 4", "Image", "BAR CODE"}.Select(described))
    End Sub

    <Fact>
    Public Sub MovesNudgesAndFormatsAnObjectThenAddsEachKind()
        Dim seat = PickSeat()
        Assert.Equal("The Seat", te.CurSelectedText.Text)
        Dim left = seat.Left, top = seat.Top
        ' A right-button drag from (5,5) to (-25,11) moves the box by -30 and +6 pixels. The down
        ' nudge then adds 15 more, which gives the top + 6 + 15 expected below.
        te.aTextObject_MouseDown(seat, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
        te.aTextObject_MouseMove(seat, New MouseEventArgs(MouseButtons.Right, 0, 5 - 30, 5 + 6, 0))
        te.NButnD.PerformClick()
        Assert.Equal({left - 30, top + 6 + 15}, {seat.Left, seat.Top})
        ' PosXLbl shows the pixel offset from the outline's left edge with two decimals.
        Assert.Equal(CStr(seat.Left - te.TicketOutline.Left) & ".00", te.PosXLbl.Text)
        te.CenterJustify.PerformClick()
        Assert.Equal(HorizontalAlignment.Center, seat.TextAlign)
        ' Answering OK keeps the current font. CurSelFont then reads "name at size".
        Dialogs.Run(Sub() te.ChgFontButn.PerformClick(), "OK")
        Assert.Equal(seat.Font.Name & " at " & seat.Font.Size, te.CurSelFont.Text)

        ' A copy is taken because adding objects can change the list; an added image kind later
        ' stops being offered.
        For Each kind In te.TicketObjList.Items.Cast(Of String).ToList()
            te.TicketObjList.SelectedItem = kind
            te.AddObjectButn.PerformClick()
        Next
        ' Six original boxes plus one TextBox for each of 27 kinds. The remaining kind is the
        ' image, which shows in PictureBox1 instead.
        Assert.Equal(6 + 27, Boxes().Count)
        Assert.DoesNotContain(Boxes(), Function(b) b.Text = "")
        Assert.True(te.PictureBox1.Visible)
        Assert.Equal("BAR CODE", te.TicketObjList.Items.Cast(Of String).Last().Split("|")(0).Trim())
    End Sub

    <Fact>
    Public Sub DeletesTheSelectedObjectThenAllAfterConfirming()
        Dim seat = PickSeat()
        ' The single dialog is checked as a (caption, text) pair. Answering No leaves all six
        ' objects.
        Assert.Equal(("Are You Sure?", "This action will remove the selected object from the design..."), Dialogs.Run(Sub() te.DelObjButn.PerformClick(), "No").Single())
        Assert.Equal(6, Boxes().Count)
        Dialogs.Run(Sub() te.DelObjButn.PerformClick(), "Yes")
        Assert.DoesNotContain(seat, Boxes())
        Dialogs.Run(Sub() te.DelAllButn.PerformClick(), "No")
        Assert.Equal(5, Boxes().Count)
        te.aTextObject_Click(Boxes()(0), EventArgs.Empty)
        Assert.Equal("This action will remove ALL OBJECTS from the design...", Dialogs.Run(Sub() te.DelAllButn.PerformClick(), "Yes").Single().Text)
        Assert.Empty(Boxes())
        ' Nothing is selected now, so nudging and deleting do nothing.
        te.NButnL.PerformClick()
        ' An empty result means no confirmation dialog appeared at all.
        Assert.Empty(Dialogs.Run(Sub() te.DelObjButn.PerformClick(), "Yes"))
    End Sub

    <Fact>
    Public Sub PicksAndSizesALogoThatIsSavedWithTheTemplate()
        ' A real 20 by 10 file gives the image dialog something to load, and its width of 20 is
        ' checked after loading.
        Dim logo = Path.Combine(data.Folder, "logo.png")
        Using image As New Bitmap(20, 10)
            image.Save(logo)
        End Using
        Pick(0)
        ' The image kind is the item ending in "|24", the same objTypeID 24 that is queried after
        ' saving.
        te.TicketObjList.SelectedItem = te.TicketObjList.Items.Cast(Of String).Single(Function(s) s.EndsWith("|24"))
        te.AddObjectButn.PerformClick()
        Assert.True(te.PictureBox1.Visible AndAlso te.grpIMAGE.Visible)
        ' btnChangeIMG shows frmGetImageName modally, so PerformClick blocks. BeginInvoke queues
        ' the filling-in and OK click to run on the message loop once the dialog is pumping.
        te.BeginInvoke(New Action(Sub()
                                      Dim pickImage = Application.OpenForms.OfType(Of frmGetImageName).Single()
                                      pickImage.ImageNameText.Text = logo
                                      pickImage.OKButn.PerformClick()
                                  End Sub))
        te.btnChangeIMG.PerformClick()
        Assert.Equal(logo, TicketEditorImageName)
        Assert.Equal(20, te.PictureBox1.Image.Width)
        ' Typing a size resizes PictureBox1 at once, with no apply step.
        te.txtIMGWidth.Text = "60"
        te.txtIMGHeight.Text = "40"
        Assert.Equal(New Size(60, 40), te.PictureBox1.Size)
        Assert.Equal("Template Saved!", Dialogs.Run(Sub() te.SaveChangesBtun.PerformClick()).Single().Text)

        ' The row belongs to template 1, DEFAULT, picked above.
        Dim row = Rows("SELECT * FROM Tickets WHERE TicketTemplateID=1 AND objTypeID=24")(0)
        Assert.Equal({60.0, 40.0}, {CDbl(row("objSizeWidth")), CDbl(row("objSizeHeight"))})
        Pick(1)
        ' The picture belongs only to DEFAULT, so switching to ENVELOPE hides it. Returning to
        ' DEFAULT reloads the saved 60 by 40 size, and the image kind is no longer offered.
        Assert.False(te.PictureBox1.Visible)
        Pick(0)
        Assert.Equal(New Size(60, 40), te.PictureBox1.Size)
        Assert.DoesNotContain(te.TicketObjList.Items.Cast(Of String), Function(s) s.EndsWith("|24"))
    End Sub

    <Fact>
    Public Sub SavesTheTemplateThenSavesItAsANewOneUnderAGoodName()
        PickSeat()
        ' Nudging right makes the saved X differ from the loaded position.
        te.NButnR.PerformClick()
        te.txtMargLEFT.Text = "0.25"
        Assert.Equal(("OK", "Template Saved!"), Dialogs.Run(Sub() te.SaveChangesBtun.PerformClick()).Single())
        ' The seat row (objTypeID 3) must hold the box's pixel offset from the outline, converted
        ' back to twips.
        Assert.Equal(te.TwipsFromPixelsX(Box("AA 101").Left - te.TicketOutline.Left), CInt(Rows("SELECT objLocationX FROM Tickets WHERE TicketTemplateID=1 AND objTypeID=3")(0)(0)))
        Assert.Equal(0.25, CDbl(Rows("SELECT LeftMargin FROM TTemplateIDs WHERE anID=1")(0)(0)))

        ' The answers go in order: "Bad.Name" to the name prompt, OK to the refusal, "My Ticket"
        ' to the repeated prompt, and OK to the final message. The captions check that order.
        said = Dialogs.Run(Sub() te.SaveAsNewButn.PerformClick(), "Bad.Name", "OK", "My Ticket", "OK")
        Assert.Equal({"New Ticket Template", "Sorry", "New Ticket Template", "OK"}, said.Select(Function(s) s.Caption))
        Assert.StartsWith("Please do not use any of these", said(1).Text)
        Assert.StartsWith("My Ticket", te.TicketList.SelectedItem)
        ' The new template gets its own copy of all six objects under the newly selected ID.
        Assert.Equal(6, Rows("SELECT * FROM Tickets WHERE TicketTemplateID=" & frmTicketEditor.theSelectedTemplateID).Count)
        Assert.Equal(6, Boxes().Count)
    End Sub

    <Fact>
    Public Sub DeletesATemplateButNotTheFirstTwo()
        ' The row is inserted straight into the table, then the list is reloaded so "Spare"
        ' appears at index 2.
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "INSERT INTO TTemplateIDs (TicketTemplateName, Width, Height) VALUES ('Spare', 3, 1)")
        te.loadTicketTemplates()
        ' Indexes 0 and 1 are DEFAULT and ENVELOPE. Each is refused with a single message and no
        ' confirmation.
        For Each shipped In {0, 1}
            Pick(shipped)
            Assert.Equal("You may not delete the DEFAULT or ENVELOPE templates", Dialogs.Run(Sub() te.DelTemplateButn.PerformClick()).Single().Text)
        Next
        Pick(2)
        Assert.StartsWith("This will delete the template named: Spare", Dialogs.Run(Sub() te.DelTemplateButn.PerformClick(), "Yes").Single().Text)
        Assert.Equal(2, te.TicketList.Items.Count)
        Assert.Equal(2, Rows("SELECT * FROM TTemplateIDs").Count)
    End Sub

    <Fact>
    Public Sub ViewsAndPrintsATestTicketWithDummyDataWithAndWithoutAProject()
        Pick(0)
        ' With no project open the editor warns and fills the ticket with dummy data. "bold:"
        ' marks bold text and "rectangle" the outline.
        Dim shown = Printed(Sub() te.ViewButn.PerformClick())
        Assert.StartsWith("If you select a PROJECT from the main menu", said.Single().Text)
        Assert.StartsWith("ViewPro preview page 1 of 1", shown)
        For Each item In {"bold: PETER PAN", "Monday, January 1, 2007", "8:00PM", "Front Orchestra", "bold: A101", "$35.00", "rectangle"}
            Assert.Contains(item, shown)
        Next
        Assert.True(te.VPFrame.Visible)
        te.ENDVPFrameButn.PerformClick()
        Assert.False(te.VPFrame.Visible)

        ' The project database starts as a copy of MT_Project.mdb. Template 1 has no show
        ' assigned, so the warning comes and PETER PAN still prints, but without the outline
        ' rectangle.
        File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), Path.Combine(data.Folder, "Projects", "Spring.mdb"))
        theDBClass.ProjectDBConnect("Spring.mdb")
        thisProject = "Spring"
        shown = Printed(Sub() te.PrintButn.PerformClick())
        Assert.StartsWith("There is no show yet assigned to this Ticket Template", said.Single().Text)
        Assert.StartsWith("ViewPro print page 1 of 1", shown)
        Assert.Contains("bold: PETER PAN", shown)
        Assert.DoesNotContain("rectangle", shown)
    End Sub

    <Fact>
    Public Sub TheBarCodeMovesWithTheMarginsLikeTheOtherFields()
        Pick(0)
        te.TicketObjList.SelectedItem = te.TicketObjList.Items.Cast(Of String).Single(Function(s) s.StartsWith("BAR CODE "))
        te.AddObjectButn.PerformClick()
        ' Sets both margins, previews, and takes the first output line ending in ": *", the bar
        ' code. It returns that line's x and y values.
        Dim firstBar = Function(margin As String)
                           te.txtMargLEFT.Text = margin
                           te.txtMargTOP.Text = margin
                           Dim line = Printed(Sub() te.ViewButn.PerformClick()).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.EndsWith(": *"))
                           te.ENDVPFrameButn.PerformClick()
                           Return line.Split(" "c).Where(Function(w) w.StartsWith("x=") OrElse w.StartsWith("y=")).Select(Function(w) CInt(w.Substring(2))).ToArray()
                       End Function
        Dim unmoved = firstBar("0")
        ' A 0.5 inch margin is 720 twips (1440 per inch), so both coordinates move by exactly 720.
        Assert.Equal({unmoved(0) + 720, unmoved(1) + 720}, firstBar("0.5"))
    End Sub

    <Fact>
    Public Sub TheTestTicketPrintsTheFirstPriceOfTheShowThatUsesTheTemplate()
        Dim file = Path.Combine(data.Folder, "Projects", "Spring.mdb")
        IO.File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), file)
        theDBClass.ProjectDBConnect("Spring.mdb")
        thisProject = "Spring"
        ' Each entry is "source target". Template tables inside Spring.mdb are copied to the
        ' per-show names that the statements below fill.
        For Each copy In {"MT_Show Hamlet", "SC_Show_0 SC_Hamlet_1", "PriceModels PriceModels_Hamlet", "PrModelCategoryNames PrModelCategoryNames_Hamlet"}
            Assert.True(theDBClass.copyTableAndDataToNew("Projects\Spring.mdb", copy.Split(" "c)(0), file, copy.Split(" "c)(1)))
        Next
        ' Show Hamlet_1 uses template 1 and gets one performance and one price, Adult at 35.5.
        For Each statement In {"INSERT INTO theShows (theShows, ShowTicketName, ShowTicketTemplateID) VALUES ('Hamlet_1', 'HAMLET', 1)",
                               "INSERT INTO [Hamlet] (Performances) VALUES (#3/1/2027 19:30#)",
                               "INSERT INTO [PriceModels_Hamlet] (ModelID, Description, Category1) VALUES (1, 'Adult', 35.5)"}
            Assert.True(theDBClass.doProjectExecute(statement))
        Next
        Pick(0)
        Dim shown = Printed(Sub() te.ViewButn.PerformClick())
        ' No warning is shown because a show now uses the template. Its first price prints as
        ' $35.50.
        Assert.Empty(said)
        Assert.Contains("bold: HAMLET", shown)
        Assert.Contains("$35.50", shown)
    End Sub
End Class
