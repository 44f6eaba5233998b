' Runs the ticket template designer form: it lays out a ticket outline sized in inches and lets
' the user add, select, drag, restyle and delete printable field placeholders and a single logo
' image. Each placed field is a TextBox kept in aTextObject, and its Tag holds
' "slot|type|templateID". The click, drag and delete handlers find the object again by parsing
' that Tag. theSelectedObjectIndex is shared state: -2 means the logo, and 1 upward is a text
' slot. Slot 0 holds the placeholder set at load. The hidden ViewPro1 control measures text in
' twips, and PixelsFromTwipsX/Y convert that width to screen size.
Imports VIEWPR32Lib
Partial Public Class frmTicketEditor
    Inherits System.Windows.Forms.Form

    Private Sub frmTicketEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Publishes this instance through the shared Form reference. ExitButn_Click clears it
        ' again.
        Form = Me

        enableDragMode = False  'HARDCODE!!!

        TicketOutline.AllowDrop = True

        ' Slot 0 is filled so the array is never empty. Added objects start at slot 1, since
        ' AddObjectButn_Click increments theObjectCount before using it as the index.
        ReDim aTextObject(0)
        aTextObject(0) = OneTextObject 'KLUDGE

        ' The frame is moved off-screen and hidden. ViewPro1 is used only for its text-width
        ' measurements, not for display.
        VPFrame.Left = -1000
        VPFrame.Visible = False

        PosXLbl.Text = "0"
        PosYLbl.Text = "0"


        WidthText.Text = "5.5"
        HeightText.Text = "2.0"

        ' The outline uses 1440 twips per inch. For example, 2.0 in becomes 2880 twips and 5.5 in
        ' becomes 7920 twips before conversion to pixels.
        TicketOutline.Height = PixelsFromTwipsY(Val(HeightText.Text) * 1440)
        NudgeIncrementY = 15
        TicketOutline.Width = PixelsFromTwipsX(Val(WidthText.Text) * 1440)
        NudgeIncrementX = 15

        doTickMarks()

        ' The menu entry stays disabled while this editor is open, so only one editor runs at a
        ' time. ExitButn_Click re-enables it.
        frmMain.Form.mnuTicketEditor.Enabled = False

        'Load up the ComboBox with the available object types:

        TicketObjList.Items.Add("The Show Name" & Space(100) & "|" & objTypeShowName)
        ' Each entry is "label", then 100 spaces, then "|" and the numeric type code. The padding
        ' pushes the code far right of the visible label, and AddObjectButn_Click recovers the
        ' code by splitting on "|".
        TicketObjList.Items.Add("The Performance Date (full)" & Space(100) & "|" & objTypePerformanceDate)
        TicketObjList.Items.Add("The Performance Date (short)" & Space(100) & "|" & objTypePerfDateShort)

        TicketObjList.Items.Add("The Performance Time" & Space(100) & "|" & objTypePerformanceTime)
        TicketObjList.Items.Add("The Seat Location (KnownAs)" & Space(100) & "|" & objTypeSeat)
        TicketObjList.Items.Add("Theater Section" & Space(100) & "|" & objTypeTheaterSection)
        TicketObjList.Items.Add("Aisle Indicator" & Space(100) & "|" & objTypeAisleIndicator)
        TicketObjList.Items.Add("Ticket $Amount" & Space(100) & "|" & objTypeTicketAmount)
        TicketObjList.Items.Add("(PKG)Alloc $Amount" & Space(100) & "|" & objTypePKGAllocAmt)
        TicketObjList.Items.Add("Customer Name" & Space(100) & "|" & objTypeCustName)
        TicketObjList.Items.Add("Customer Last Name Only" & Space(100) & "|" & objTypeLastNameOnly)
        TicketObjList.Items.Add("Address Line1" & Space(100) & "|" & objTypeCustAddr1)
        TicketObjList.Items.Add("Address Line2" & Space(100) & "|" & objTypeCustAddr2)
        TicketObjList.Items.Add("City and " & STATEStr & Space(100) & "|" & objTypeCustCityState)
        TicketObjList.Items.Add(ZIPPOSTALStr & " Code" & Space(100) & "|" & objTypeCustZip)
        TicketObjList.Items.Add("A Generic Textbox" & Space(100) & "|" & objTypeTextBox)
        TicketObjList.Items.Add("A PKG_ONLY Generic Textbox" & Space(100) & "|" & objTypePKGTextBox)
        TicketObjList.Items.Add("Credit Card Number" & Space(100) & "|" & objTypeCardNumber)
        TicketObjList.Items.Add("Receipt Notice" & Space(100) & "|" & objTypeThisIsYourReceipt)
        TicketObjList.Items.Add("Price Model Desc" & Space(100) & "|" & objTypePrModelDesc)
        TicketObjList.Items.Add("Price Code Desc" & Space(100) & "|" & objTypePrCatDesc)

        TicketObjList.Items.Add("Service Charge / Ticket" & Space(100) & "|" & objTypeServiceCharge)

        'ADDITIONAL FIELDS HERE: (18-21)

        TicketObjList.Items.Add("Show Specific Field 1" & Space(100) & "|" & objTypeSFT1)
        TicketObjList.Items.Add("Show Specific Field  2" & Space(100) & "|" & objTypeSFT2)
        TicketObjList.Items.Add("Show Specific Field 3" & Space(100) & "|" & objTypeSFT3)
        TicketObjList.Items.Add("Show Specific Field 4" & Space(100) & "|" & objTypeSFT4)

        ' Only one logo is allowed. Adding it removes this entry from the list, and deleting the
        ' image puts an entry back.
        TicketObjList.Items.Add("LOGO" & Space(100) & "|" & objTypeImage)

        TicketObjList.Items.Add("BAR CODE" & Space(100) & "|" & objTypeBarCode)

        ' The template list is loaded last, after the outline and the object list are ready.
        loadTicketTemplates()

        formLoad = False

    End Sub

    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        frmMain.Form.mnuTicketEditor.Enabled = True
        Me.Dispose()
        Form = Nothing
    End Sub

    ''' <summary>
    ''' Selecting the logo uses the sentinel index -2. The text-object handlers test for this value,
    ''' and DelObjButn_Click treats it as the image case.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Clears any earlier selection first. It must run before the -2 assignment, because
        ' UnselectAllButn_Click resets the index to 0.
        UnselectAllButn_Click(sender, e)
        theSelectedObjectIndex = -2 'FOR IMAGE!

        DelObjButn.Enabled = True
        NudgeFrame.Enabled = True
        CurSelectedText.Text = "A Logo or other Image"
        grpIMAGE.Visible = True

        doSelect()

        SelectShape.Visible = True

    End Sub

    'This is for when the TextBox is clicked :-)
    Public Sub aTextObject_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim theTempObjectidx As Integer

        Dim tempTagArr() As String

        ' The Tag reads "slot|type|templateID". Part 0 is the array slot and part 1 picks the
        ' description shown below. AddObjectButn_Click wires this handler to DoubleClick.
        tempTagArr = sender.tag.Split("|")

        theTempObjectidx = CInt(tempTagArr(0))

        ' Double-clicking the object that is already selected does nothing, so the selection frame
        ' is not rebuilt.
        If theTempObjectidx = theSelectedObjectIndex Then Return

        grpIMAGE.Visible = False

        UnselectAllButn_Click(sender, e)

        theSelectedObjectIndex = theTempObjectidx

        DelObjButn.Enabled = True
        NudgeFrame.Enabled = True

        ' Val turns the type text into a number for matching. A type with no case here, such as
        ' the image code, leaves the previous description in place.
        Select Case Val(tempTagArr(1))
            Case objTypeBarCode
                CurSelectedText.Text = "A Bar Code"

            Case objTypeTextBox
                CurSelectedText.Text = "A TextBox"

            Case objTypePKGTextBox
                CurSelectedText.Text = "A TextBox that will only appear on PKG tickets"

            Case objTypeShowName
                CurSelectedText.Text = "The Show Name"

            Case objTypePerformanceDate
                CurSelectedText.Text = "The Performance Date"

            Case objTypeSeat
                CurSelectedText.Text = "The Seat"

            Case objTypePerformanceTime
                CurSelectedText.Text = "The Performance Time"

            Case objTypeAisleIndicator
                CurSelectedText.Text = "The Aisle Indicator"

            Case objTypeTheaterSection
                CurSelectedText.Text = "Seat's Theater Section"

            Case objTypeTicketAmount
                CurSelectedText.Text = "The Ticket Price"

            Case objTypePKGAllocAmt
                CurSelectedText.Text = "The Allocated Ticket Price"

            Case objTypeCustName
                CurSelectedText.Text = "Customer Name"

            Case objTypeCustAddr1
                CurSelectedText.Text = "Customer AddrLine1"

            Case objTypeCustAddr2
                CurSelectedText.Text = "Customer AddrLine2"

            Case objTypeCustCityState
                CurSelectedText.Text = "Customer City, " & STATEStr

            Case objTypeCustZip
                CurSelectedText.Text = "Customer " & ZIPPOSTALStr

            Case objTypeCardNumber
                CurSelectedText.Text = "Credit Card Number"

            Case objTypeThisIsYourReceipt
                CurSelectedText.Text = "This Is Your Receipt"

            Case objTypePrModelDesc
                CurSelectedText.Text = "Price Model Desc."

            Case objTypePrCatDesc
                CurSelectedText.Text = "Price Code Desc."

            Case objTypePerfDateShort
                CurSelectedText.Text = "Performance Date as mm/dd/yy"

            Case objTypeSFT1
                CurSelectedText.Text = "Show Specific Field 1"

            Case objTypeSFT2
                CurSelectedText.Text = "Show Specific Field 2"

            Case objTypeSFT3
                CurSelectedText.Text = "Show Specific Field 3"

            Case objTypeSFT4
                CurSelectedText.Text = "Show Specific Field 4"

            Case objTypeLastNameOnly
                CurSelectedText.Text = "Customers Last Name Only"

            Case objTypeServiceCharge
                CurSelectedText.Text = "Service Charge Per Ticket"


        End Select

        ' Reads the slot's font after the index is updated, so the label shows the font of the
        ' newly selected object.
        CurSelFont.Text = aTextObject(theSelectedObjectIndex).Font.Name & " at " & aTextObject(theSelectedObjectIndex).Font.Size

        doSelect()

        SelectShape.Visible = True

        'Put the Selected object in the front
        SelectShape.BringToFront()
        aTextObject(theSelectedObjectIndex).BringToFront()

    End Sub

    ''' <summary>
    ''' Records where the right button grabbed the selected TextBox, in coordinates relative to that
    ''' control. aTextObject_MouseMove uses this offset while dragging.
    ''' </summary>
    Public Sub aTextObject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' For Moveable Texts, assign the delX & delY
        Dim tempTB As TextBox
        tempTB = CType(sender, TextBox)

        ' Compares the slot number from the Tag with the selected index. Events from unselected
        ' objects are ignored, so an object must be double-clicked before it can be dragged.
        If tempTB.Tag.ToString.Substring(0, tempTB.Tag.ToString.IndexOf("|")) <> theSelectedObjectIndex Then
            Return
        End If
        If e.Button = MouseButtons.Right Then
            delX = e.X
            delY = e.Y
        End If

    End Sub


    ''' <summary>
    ''' Right-button drag of the selected TextBox. The mouse position is relative to the control,
    ''' which moves along with the mouse, so subtracting the grab point gives only the step. For
    ''' example, grabbed at X=12 and now at X=20 moves Left by 8.
    ''' </summary>
    Public Sub aTextObject_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Before you move the mouse on screen, an image is clicked and you have
        ' saved the mapped mouse coordinate in the delX, delY 
        Dim tempTB As TextBox
        tempTB = CType(sender, TextBox)

        If tempTB.Tag.ToString.Substring(0, tempTB.Tag.ToString.IndexOf("|")) <> theSelectedObjectIndex Then
            Return
        End If
        If e.Button = MouseButtons.Right Then
            aTextObject(theSelectedObjectIndex).Left = aTextObject(theSelectedObjectIndex).Left + (e.X - delX)
            aTextObject(theSelectedObjectIndex).Top = aTextObject(theSelectedObjectIndex).Top + (e.Y - delY)
            ' doPosition receives the new position after the move.
            doPosition(aTextObject(theSelectedObjectIndex), aTextObject(theSelectedObjectIndex).Left, aTextObject(theSelectedObjectIndex).Top)
            ' The selection frame follows the object with a 50-twip margin on every side, which is
            ' why 100 twips are added to the width and the height.
            SelectShape.Left = aTextObject(theSelectedObjectIndex).Left - PixelsFromTwipsX(50)
            SelectShape.Top = aTextObject(theSelectedObjectIndex).Top - PixelsFromTwipsY(50)
            SelectShape.Width = aTextObject(theSelectedObjectIndex).Width + PixelsFromTwipsX(100)
            SelectShape.Height = aTextObject(theSelectedObjectIndex).Height + PixelsFromTwipsY(100)
        End If

    End Sub


    Private Sub AddObjectButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddObjectButn.Click

        Dim tbtext As String
        tbtext = ""

        grpIMAGE.Visible = False

        ' Nothing happens unless a list entry is selected.
        If TicketObjList.SelectedIndex = -1 Then Exit Sub

        Dim sstr, sarr() As String

        sstr = TicketObjList.SelectedItem.ToString
        sarr = sstr.Split("|")
        ' The type code is the text after "|" in the chosen entry. The logo is not stored in the
        ' array; it reuses the fixed PictureBox1 at 100x100 pixels.
        If CDbl(sarr(1)) = objTypeImage Then
            grpIMAGE.Visible = True
            PictureBox1.Visible = True
            PictureBox1.Left = 10
            PictureBox1.Top = 10
            PictureBox1.Width = 100
            PictureBox1.Height = 100

            ' Removing the entry prevents a second logo from being added.
            TicketObjList.Items.RemoveAt(TicketObjList.SelectedIndex)
            theSelectedObjectIndex = -2 'FOR IMAGE!

        Else

            ' The count is raised before growing the array, so the new object lands in slot
            ' theObjectCount. For example, with 3 objects the new one goes to slot 4.
            theObjectCount = theObjectCount + 1

            ReDim Preserve aTextObject(theObjectCount) 'given theObject count is 0 to start...

            aTextObject(theObjectCount) = New System.Windows.Forms.TextBox
            Me.Controls.Add(aTextObject(theObjectCount))
            ' The same handlers serve every added TextBox. They tell objects apart only by the
            ' slot number in each Tag.
            AddHandler aTextObject(theObjectCount).DoubleClick, AddressOf aTextObject_Click
            AddHandler aTextObject(theObjectCount).MouseMove, AddressOf aTextObject_MouseMove
            AddHandler aTextObject(theObjectCount).MouseDown, AddressOf aTextObject_MouseDown

            ' An empty context menu replaces the TextBox's default one, so a right click starts a
            ' drag without opening the edit menu.
            aTextObject(theObjectCount).ContextMenu = New ContextMenu
            Me.ResumeLayout(False)

            ' The type text is compared against the numeric constants through conversion. A type
            ' with no case here leaves the placeholder text empty.
            Select Case sarr(1)
                Case objTypeBarCode
                    tbtext = "---BAR CODE---"

                Case objTypeTextBox
                    tbtext = "Your Text Here"

                Case objTypePKGTextBox
                    tbtext = "Your Text Here"

                Case objTypeShowName
                    tbtext = "This Shows Name"

                Case objTypePerformanceDate
                    tbtext = "Sunday, September 24, 2004"

                Case objTypeSeat
                    tbtext = "AA 101"

                Case objTypePerformanceTime
                    tbtext = "8:00PM"

                Case objTypeTicketAmount
                    tbtext = "$$$.$$"

                Case objTypePKGAllocAmt
                    tbtext = "$PKG.$$"

                Case objTypeAisleIndicator
                    tbtext = "D"

                Case objTypeTheaterSection
                    tbtext = "Right Rear"

                Case objTypeCustName
                    tbtext = "TheCustomer HisName"

                Case objTypeCustAddr1
                    tbtext = "Addr Line1"

                Case objTypeCustAddr2
                    tbtext = "Addr Line2"

                Case objTypeCustCityState
                    tbtext = "TheCity and The" & STATEStr

                Case objTypeCustZip
                    tbtext = ZIPPOSTALStr & " code"

                Case objTypeCardNumber
                    tbtext = "xxxx xxxx xxxx 1234"

                Case objTypeThisIsYourReceipt
                    tbtext = "This Is Your Receipt"

                Case objTypePrModelDesc
                    tbtext = "Front Orchestra"

                Case objTypePrCatDesc
                    tbtext = "Full Price"

                Case objTypePerfDateShort
                    tbtext = "mm/dd/yy"

                Case objTypeSFT1
                    tbtext = "ShowField 1"

                Case objTypeSFT2
                    tbtext = "ShowField 2"

                Case objTypeSFT3
                    tbtext = "ShowField 3"

                Case objTypeSFT4
                    tbtext = "ShowField 4"

                Case objTypeLastNameOnly
                    tbtext = "CustLastName"

                Case objTypeServiceCharge
                    tbtext = "Service charge / ticket"

            End Select


            aTextObject(theObjectCount).Location = New System.Drawing.Point(TicketOutline.Left + 10, TicketOutline.Top + 10)
            ' The Tag carries the slot, the type code and the current template ID. The click, drag
            ' and delete handlers all depend on this format.
            aTextObject(theObjectCount).Tag = theObjectCount & "|" & sarr(1) & "|" & theSelectedTemplateID
            aTextObject(theObjectCount).Text = tbtext
            aTextObject(theObjectCount).Visible = True
            aTextObject(theObjectCount).BringToFront()
            ' The new object takes the alignment of whichever justify option is currently checked.
            aTextObject(theObjectCount).TextAlign = IIf(LeftJustify.Checked, HorizontalAlignment.Left, HorizontalAlignment.Center)

            'Set Font and Size
            ViewPro1.FontName = enumFontName.FontCustom
            ' ViewPro1 is given the TextBox's own font, so the width it measures matches what the
            ' control displays.
            ViewPro1.SetCustomFontName(aTextObject(theObjectCount).Font.Name)
            ViewPro1.FontSize = aTextObject(theObjectCount).Font.Size
            ViewPro1.FontBold = aTextObject(theObjectCount).Font.Bold
            ViewPro1.FontItalic = aTextObject(theObjectCount).Font.Italic

            ViewPro1.CalcTextWidth = aTextObject(theObjectCount).Text

            ' ObjectWidth is in twips. 120 twips of padding are added before converting, so the
            ' text is not clipped at the edges.
            aTextObject(theObjectCount).Width = PixelsFromTwipsX(ViewPro1.ObjectWidth + 120)
            aTextObject(theObjectCount).Height = PixelsFromTwipsY(10)
            aTextObject(theObjectCount).Refresh()


            ' Clearing the list selection means a second click on Add does nothing until another
            ' type is picked.
            TicketObjList.SelectedIndex = -1

            ' The new object becomes the selection, so doSelect frames it straight away.
            theSelectedObjectIndex = theObjectCount

        End If

        doSelect()

    End Sub

    Private Sub LeftJustify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftJustify.Click
        CenterJustify.Checked = False
        ' Unchecking the other option happens even with no usable selection. Only the alignment
        ' change depends on the index.
        If theSelectedObjectIndex < 0 Then Exit Sub
        aTextObject(theSelectedObjectIndex).TextAlign = HorizontalAlignment.Left

    End Sub

    Private Sub CenterJustify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterJustify.Click
        LeftJustify.Checked = False
        If theSelectedObjectIndex < 0 Then Exit Sub
        aTextObject(theSelectedObjectIndex).TextAlign = HorizontalAlignment.Center

    End Sub


    Private Sub DelObjButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelObjButn.Click

        Dim sstr As String
        Dim i As Integer
        Dim sarr() As String

        ' Answering anything other than No continues the deletion.
        If MsgBox("This action will remove the selected object from the design...", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Are You Sure?") = MsgBoxResult.No Then Exit Sub


        If theSelectedObjectIndex = -2 Then 'IMAGE
            ' Puts a list entry for the image back, so a logo can be added again after this one is
            ' removed.
            TicketObjList.Items.Add("Image" & Space(100) & "|" & objTypeImage)
            PictureBox1.Image = Nothing
            PictureBox1.Visible = False
            grpIMAGE.Visible = False

            UnselectAllButn_Click(sender, e)


        Else
            sstr = aTextObject(theSelectedObjectIndex).Tag.ToString
            sarr = sstr.Split("|")


            ' The control is taken off the form before the array is compacted, while the slot
            ' still points at it.
            Me.Controls.Remove(aTextObject(theSelectedObjectIndex))

            ' Slots after the deleted one shift down by one. Each Tag's slot number is rewritten
            ' to match, because the handlers use that number to find the object. For example,
            ' deleting slot 2 of 4 moves 3 and 4 into 2 and 3.
            For i = theSelectedObjectIndex To theObjectCount - 1
                'Reassign array to lower by one
                aTextObject(i) = aTextObject(i + 1)

                sarr = aTextObject(i).Tag.split("|")
                aTextObject(i).Tag = i & "|" & sarr(1) & "|" & sarr(2)

            Next
            ' The last slot still holds a reference, but it lies past the new count and is
            ' overwritten when the next object is added.
            theObjectCount = theObjectCount - 1

            UnselectAllButn_Click(sender, e)

        End If

    End Sub


    Private Sub UnselectAllButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnselectAllButn.Click

        ' The index is reset to 0, the placeholder slot filled at load, so reads through
        ' aTextObject stay within the array.
        theSelectedObjectIndex = 0 '???

        SelectShape.Visible = False
        NudgeFrame.Enabled = False
        DelObjButn.Enabled = False
        CurSelectedText.Text = "...none..."
        CurSelFont.Text = ""

    End Sub


    Private Sub DelTemplateButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelTemplateButn.Click
        Dim i As Integer

        ' The first two templates in the list are the protected defaults and cannot be deleted.
        If TicketList.SelectedIndex = 0 Or TicketList.SelectedIndex = 1 Then
            MsgBox("You may not delete the DEFAULT or ENVELOPE templates", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If MsgBox("This will delete the template named: " & TicketList.Text, MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Are You Sure?") <> MsgBoxResult.Yes Then Exit Sub

        ' Every added TextBox in slots 1 through theObjectCount is removed from the form. Slot 0
        ' is left as it is.
        For i = 1 To theObjectCount
            Me.Controls.Remove(aTextObject(i))
        Next
        theObjectCount = 0

        PictureBox1.Visible = False
        PictureBox1.Image = Nothing

        SelectShape.Visible = False
        NudgeFrame.Enabled = False
        DelObjButn.Enabled = False

        'now REMOVE record from Template Database
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "DELETE FROM [Tickets] WHERE [TicketTemplateID]=" & theSelectedTemplateID)
        If theDBClass.DBErrorString <> "" Then MsgBox("There was an error removing this ticket templateID: " & theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")


        'also remove the items that make up the Template :-)
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "DELETE FROM [TTemplateIDs] WHERE [anID]=" & theSelectedTemplateID)
        If theDBClass.DBErrorString <> "" Then MsgBox("There was an error removing this ticket template's objects: " & theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")

        ' Reloading the list refreshes the template choices after the delete.
        loadTicketTemplates()

    End Sub

    Private Sub ChgFontButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChgFontButn.Click

        Dim aFontStyle As FontStyle

        ' Slot 0 and the image sentinel -2 both exit here, so only real text objects can change
        ' font.
        If theSelectedObjectIndex <= 0 Then Exit Sub

        FontDialog1.Font = aTextObject(theSelectedObjectIndex).Font

        FontDialog1.ShowDialog()

        ' A blank or single-space font name is treated as no choice, and the object keeps its
        ' font.
        If FontDialog1.Font.Name = " " Or FontDialog1.Font.Name = "" Then Exit Sub

        aFontStyle = Nothing

        ' The style is rebuilt from the dialog's Bold and Italic flags and combined with Or, so
        ' bold italic keeps both.
        aFontStyle = FontStyle.Regular

        If FontDialog1.Font.Bold = True Then aFontStyle = FontStyle.Bold

        If FontDialog1.Font.Italic = True Then
            aFontStyle = aFontStyle Or FontStyle.Italic
        End If

        Dim newfont As System.Drawing.Font

        newfont = New Font(FontDialog1.Font.Name, FontDialog1.Font.Size, aFontStyle)

        aTextObject(theSelectedObjectIndex).Font = newfont

        'and force the ViewPro object on this form to resize according to the newest font:
        ViewPro1.FontName = enumFontName.FontCustom
        ViewPro1.SetCustomFontName(aTextObject(theSelectedObjectIndex).Font.Name)
        ViewPro1.FontSize = aTextObject(theSelectedObjectIndex).Font.Size
        ViewPro1.FontBold = aTextObject(theSelectedObjectIndex).Font.Bold
        ViewPro1.FontItalic = aTextObject(theSelectedObjectIndex).Font.Italic

        ViewPro1.CalcTextWidth = aTextObject(theSelectedObjectIndex).Text

        aTextObject(theSelectedObjectIndex).Width = PixelsFromTwipsX(ViewPro1.ObjectWidth + 120)
        aTextObject(theSelectedObjectIndex).Height = PixelsFromTwipsY(10)
        aTextObject(theSelectedObjectIndex).Refresh()

        CurSelFont.Text = aTextObject(theSelectedObjectIndex).Font.Name & " at " & aTextObject(theSelectedObjectIndex).Font.Size

        ' doSelect runs after the resize, so the selection refresh uses the new size.
        doSelect()

    End Sub

End Class
