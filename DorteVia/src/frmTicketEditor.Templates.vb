' Loads a ticket template from the Tickets database into editable controls on this form, explains
' each object type the user can place, and writes the edited layout back. Picking a template in
' TicketList reads its size and margins from TTemplateIDs and its objects from Tickets. Each text
' object becomes a TextBox in the aTextObject array, filled from index 1, and image rows go to the
' single PictureBox1. Saving deletes the template's object rows and inserts one row per box,
' rebuilt from its Tag, position, size and font. Save-as-new adds a TTemplateIDs row, adopts the
' highest anID, then reuses the save and load handlers, with theSelectedTemplateID and
' theObjectCount as the shared state between them.
Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Partial Public Class frmTicketEditor
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


    ''' <summary>
    ''' Rebuilds the editing surface for the chosen template. The list entry's text is split on "|"
    ''' and its second part must be the numeric template ID, or CInt throws.
    ''' </summary>
    Private Sub TicketList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TicketList.Click
        Dim DoImage As Boolean = False

        If TicketList.SelectedIndex = -1 Then Exit Sub
        PictureBox1.Visible = False
        ' Every box built for the previous template is taken off the form and disposed, context
        ' menu first, before the count is reset. Without this the old boxes would stay on the form
        ' under the new ones.
        For i As Integer = 0 To theObjectCount
            Me.Controls.Remove(aTextObject(i))
            If aTextObject(i) IsNot Nothing Then
                If aTextObject(i).ContextMenu IsNot Nothing Then aTextObject(i).ContextMenu.Dispose()
                aTextObject(i).Dispose()
            End If
        Next

        theObjectCount = 0
        Dim theRecordSet As New DataSet
        Dim a_Buffer As String = TicketList.SelectedItem.ToString
        ' Example: an entry "Main ticket|12" splits into "Main ticket" and "12", so
        ' theSelectedTemplateID becomes 12.
        Dim a_BuffArray() As String = a_Buffer.Split("|")
        'get the template ID
        theSelectedTemplateID = CInt(a_BuffArray(1))
        Dim aSQL As String = "SELECT * FROM [TTemplateIDs] WHERE [anID]=" & theSelectedTemplateID
        theRecordSet = theDBClass.getGlbDataset("MT_DBases\Tickets.mdb", aSQL)
        ' theDBClass reports failure only through a non-empty DBErrorString, so it is checked
        ' after each database call.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving this template: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
        ' With no TTemplateIDs row, the width and height boxes keep whatever the last template put
        ' there.
        If theRecordSet.Tables(0).Rows.Count = 0 Then
            'no record
        Else
            WidthText.Text = theRecordSet.Tables(0).Rows(0).Item("Width")
            HeightText.Text = theRecordSet.Tables(0).Rows(0).Item("Height")
            ' The margins are blanked first so that a row whose margin values can't be read leaves
            ' them empty rather than showing the last template's. If LeftMargin loads and
            ' TopMargin fails, only the top margin stays blank.
            txtMargLEFT.Text = ""
            txtMargTOP.Text = ""
            Try
                txtMargLEFT.Text = theRecordSet.Tables(0).Rows(0).Item("LeftMargin")
                txtMargTOP.Text = theRecordSet.Tables(0).Rows(0).Item("TopMargin")
            Catch ex As Exception
                'non-crital error, there is one record that needs an update
                'and does not have a left margin
            End Try
        End If
        theRecordSet.Dispose()
        theRecordSet = Nothing
        theRecordSet = New DataSet
        theRecordSet = theDBClass.getGlbDataset("MT_DBases\Tickets.mdb", "SELECT * FROM [Tickets] WHERE [TicketTemplateID]=" & theSelectedTemplateID)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving this template: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
        'this is a mess here in VB.NET... do a copy which we will use when creating the tickets
        Dim NewSet As New DataSet
        ' A template with no objects gives no dataset at all.
        If theRecordSet IsNot Nothing Then NewSet = theRecordSet.Copy
        ' A result with no tables adds no objects, and the form keeps only what was cleared above.
        If NewSet.Tables.Count = 0 Then
            'no record
        Else
            For nn As Integer = 0 To NewSet.Tables(0).Rows.Count - 1
                ' All image rows share PictureBox1, so if a template holds more than one, the last
                ' row read decides its place and size. Position is converted and offset by
                ' TicketOutline, while width and height are taken as stored.
                If NewSet.Tables(0).Rows(nn).Item("objTypeID") = objTypeImage Then
                    PictureBox1.Visible = True
                    DoImage = True
                    doImageGet(PictureBox1)
                    PictureBox1.Left = PixelsFromTwipsX(NewSet.Tables(0).Rows(nn).Item("objLocationX")) + TicketOutline.Left
                    PictureBox1.Top = PixelsFromTwipsY(NewSet.Tables(0).Rows(nn).Item("objLocationY")) + TicketOutline.Top
                    PictureBox1.Width = NewSet.Tables(0).Rows(nn).Item("objSizeWidth")
                    PictureBox1.Height = NewSet.Tables(0).Rows(nn).Item("objSizeHeight")
                Else
                    ' The count is raised before ReDim Preserve, so the first box lands at index 1
                    ' and the array always has theObjectCount + 1 slots. SaveChangesBtun_Click
                    ' relies on this when it loops from 1.
                    theObjectCount += 1
                    ReDim Preserve aTextObject(theObjectCount)

                    aTextObject(theObjectCount) = New System.Windows.Forms.TextBox
                    Me.Controls.Add(aTextObject(theObjectCount))
                    AddHandler aTextObject(theObjectCount).DoubleClick, AddressOf aTextObject_Click
                    AddHandler aTextObject(theObjectCount).MouseMove, AddressOf aTextObject_MouseMove
                    AddHandler aTextObject(theObjectCount).MouseDown, AddressOf aTextObject_MouseDown
                    aTextObject(theObjectCount).ContextMenu = New Windows.Forms.ContextMenu
                    Me.ResumeLayout(False)

                    ' Tag holds "index|typeID|templateID", for example "3|7|12". On save only the
                    ' second part is read back, as objTypeID.
                    aTextObject(theObjectCount).Tag = CStr(theObjectCount) & "|" & NewSet.Tables(0).Rows(nn).Item("objTypeID") & "|" & theSelectedTemplateID
                    aTextObject(theObjectCount).Text = NewSet.Tables(0).Rows(nn).Item("objObjectText")
                    aTextObject(theObjectCount).Left = PixelsFromTwipsX(NewSet.Tables(0).Rows(nn).Item("objLocationX")) + TicketOutline.Left
                    aTextObject(theObjectCount).Top = PixelsFromTwipsY(NewSet.Tables(0).Rows(nn).Item("objLocationY")) + TicketOutline.Top
                    aTextObject(theObjectCount).Width = PixelsFromTwipsX(NewSet.Tables(0).Rows(nn).Item("objSizeWidth"))
                    aTextObject(theObjectCount).Height = PixelsFromTwipsY(NewSet.Tables(0).Rows(nn).Item("objSizeHeight"))
                    ' The stored integer is assigned straight to TextAlign, and Option Strict Off
                    ' lets it convert to the alignment enum.
                    aTextObject(theObjectCount).TextAlign = NewSet.Tables(0).Rows(nn).Item("objJustify")
                    Dim aStyle As System.Drawing.FontStyle
                    aStyle = New System.Drawing.FontStyle
                    ' The style starts as Regular. Bold replaces it and italic is ORed on, so a
                    ' row that is both gives Bold Or Italic.
                    aStyle = System.Drawing.FontStyle.Regular
                    If NewSet.Tables(0).Rows(nn).Item("objFontBold") Then
                        aStyle = System.Drawing.FontStyle.Bold
                    End If
                    If NewSet.Tables(0).Rows(nn).Item("objFontItalic") Then
                        aStyle = aStyle Or System.Drawing.FontStyle.Italic
                    End If
                    ' CInt rounds the stored size to even on halves, so 10.5 becomes 10 and 11.5
                    ' becomes 12.
                    aTextObject(theObjectCount).Font = New System.Drawing.Font(NewSet.Tables(0).Rows(nn).Item("objFontFace").ToString, CInt(NewSet.Tables(0).Rows(nn).Item("objFontSize")), aStyle)
                    aTextObject(theObjectCount).Visible = True
                    aTextObject(theObjectCount).BringToFront()
                    aTextObject(theObjectCount).Refresh()
                End If
            Next
        End If
        Try
            ' The LOGO or appended Image entry (type 24) is taken out wherever it stands; with none
            ' the call throws and is ignored. Together with the re-add, Image is offered only
            ' while the loaded template has no image.
            TicketObjList.Items.Remove(TicketObjList.Items.Cast(Of String).Last(Function(s) s.EndsWith("|" & objTypeImage)))
        Catch ex As Exception

        End Try
        ' "Image" is put back only when no image row was loaded and the list then holds exactly 27
        ' entries. Space(100) pads the display name in front of the "|24" type code, which later
        ' handlers split out.
        If Not DoImage And TicketObjList.Items.Count = 27 Then
            TicketObjList.Items.Add("Image" & Space(100) & "|" & 24)
        End If

        grpIMAGE.Visible = False
        ' The image options group is hidden and the selection cleared, so nothing from the
        ' previous template stays selected.
        Call UnselectAllButn_Click(sender, e)

    End Sub

    Private Sub TicketObjList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TicketObjList.SelectedIndexChanged
        ' The description follows the entry's type code, the part after "|", wherever the entry stands.
        If TicketObjList.SelectedIndex = -1 Then Exit Sub
        ' An entry without a "|" makes the index out of range and throws. A type code not listed
        ' here leaves DescLbl showing its previous text.
        Select Case CInt(TicketObjList.SelectedItem.ToString.Split("|")(1))
            Case objTypeShowName
                Me.DescLbl.Text = "This will appear as the 'Full Text Name' you assigned for the show"
            Case objTypePerformanceDate
                Me.DescLbl.Text = "This is the Performance Date (Sat. July 4, 2004)"
            Case objTypePerfDateShort
                Me.DescLbl.Text = "This is the Performance Date as mm/dd/yy"
            Case objTypePerformanceTime
                Me.DescLbl.Text = "This is the Performance Time"
            Case objTypeSeat
                Me.DescLbl.Text = "This is the seat designation, such as 'A-101'"
            Case objTypeTheaterSection
                Me.DescLbl.Text = "This is the 'section' that was specified for this seat"
            Case objTypeAisleIndicator
                Me.DescLbl.Text = "This is the 'Aisle Indicator' which helps direct patrons to their seats."
            Case objTypeTicketAmount
                Me.DescLbl.Text = "This is the dollar amount paid for this ticket"
            Case objTypePKGAllocAmt
                Me.DescLbl.Text = "The Allocated Amount for this ticket in the PKG"
            Case objTypeCustName
                Me.DescLbl.Text = "the Customer's First and Last Name"
            Case objTypeLastNameOnly
                Me.DescLbl.Text = "The Customers Last Name Only"
            Case objTypeCustAddr1
                Me.DescLbl.Text = "the Customer's Address (line 1)"
            Case objTypeCustAddr2
                Me.DescLbl.Text = "the Customer's Address (line 2)"
            Case objTypeCustCityState
                ' STATEStr and ZIPPOSTALStr supply the address wording, so these two descriptions
                ' change with those strings.
                Me.DescLbl.Text = "the Customer's City and " & STATEStr
            Case objTypeCustZip
                Me.DescLbl.Text = "the Customer's " & ZIPPOSTALStr & " code"
            Case objTypeTextBox
                Me.DescLbl.Text = "This is a generic Textbox which you fill in... click in the box to modify the text"
            Case objTypePKGTextBox
                Me.DescLbl.Text = "This is a generic Textbox for PKG Tickets only, which you fill in... click in the box to modify the text"
            Case objTypeCardNumber
                Me.DescLbl.Text = "This is the customer's Credit Card Number in the form: XXXX XXXX XXXX 1234"
            Case objTypeThisIsYourReceipt
                Me.DescLbl.Text = "This is a fixed string: 'This Is Your Receipt'"
            Case objTypePrModelDesc
                Me.DescLbl.Text = "This is the Price Model description, i.e. 'Front Orchestra'"
            Case objTypePrCatDesc
                Me.DescLbl.Text = "This is the Price Code description, i.e. 'Full Price'"
            Case objTypeServiceCharge
                Me.DescLbl.Text = "This is the Service Charge Per Ticket"
            Case objTypeSFT1
                Me.DescLbl.Text = "A Show Specific Field 1 you assign when creating the show"
            Case objTypeSFT2
                Me.DescLbl.Text = "A Show Specific Field 2 you assign when creating the show"
            Case objTypeSFT3
                Me.DescLbl.Text = "A Show Specific Field 3 you assign when creating the show"
            Case objTypeSFT4
                Me.DescLbl.Text = "A Show Specific Field 4 you assign when creating the show"
            Case objTypeImage
                Me.DescLbl.Text = "A Logo or Image"
            Case objTypeBarCode
                Me.DescLbl.Text = "A Code 3 of 9 Bar Code"
        End Select
    End Sub

    ''' <summary>
    ''' Rewrites the selected template. -1 means no template is chosen. The rows are deleted and
    ''' reinserted rather than updated, so the stored objects follow the boxes now on the form.
    ''' </summary>
    Private Sub SaveChangesBtun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveChangesBtun.Click
        'reobtain template ID
        If theSelectedTemplateID = -1 Then Exit Sub
        'update the current template ID number
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "DELETE FROM [Tickets] WHERE [TicketTemplateID]=" & theSelectedTemplateID)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error removing this ticket template's objects: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
        End If
        'put into db
        Dim SQLBuff As String
        ' Starts at 1 to match the loading loop, which never fills slot 0.
        For i As Integer = 1 To theObjectCount
            Dim TagBuff As String = aTextObject(i).Tag.ToString
            Dim a_BuffArray() As String = TagBuff.Split("|")

            SQLBuff = "([TicketTemplateID], [objTypeID], [objObjectText], [objLocationX], [objLocationY], [objSizeWidth], [objSizeHeight], [objFontFace], [objFontBold], [objFontItalic], [objFontSize], [objJustify])"
            SQLBuff = SQLBuff & " VALUES ("
            ' Positions are measured from TicketOutline and converted back with TwipsFromPixels,
            ' the reverse of loading. Single quotes are doubled, so O'Neil is written as
            ' 'O''Neil'.
            SQLBuff = SQLBuff & (theSelectedTemplateID) & "," & (Val(a_BuffArray(1))) & ",'" & (Replace(aTextObject(i).Text, "'", "''")) & "'," & (TwipsFromPixelsX(aTextObject(i).Left - TicketOutline.Left)) & "," & (TwipsFromPixelsY(aTextObject(i).Top - TicketOutline.Top)) & ","
            ' Bold and Italic are Booleans joined into the SQL as their text form, and the font
            ' size goes in as a quoted string.
            SQLBuff = SQLBuff & (TwipsFromPixelsX(aTextObject(i).Width)) & "," & (TwipsFromPixelsY(aTextObject(i).Height)) & ",'" & (aTextObject(i).Font.Name) & "'," & (aTextObject(i).Font.Bold) & "," & (aTextObject(i).Font.Italic)
            SQLBuff = SQLBuff & ",'" & (aTextObject(i).Font.Size) & "'," & (aTextObject(i).TextAlign) & ")"
            theDBClass.doExecute("MT_DBases\Tickets.mdb", "INSERT INTO [Tickets] " & SQLBuff)
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error adding this ticket template's objects: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
            End If
        Next i
        ' The image is written only while PictureBox1 is shown, with its size taken from
        ' txtIMGWidth and txtIMGHeight. CDbl throws if either holds text that isn't a number.
        If PictureBox1.Visible Then
            doImageInsert(TwipsFromPixelsX(PictureBox1.Left - TicketOutline.Left), TwipsFromPixelsY(PictureBox1.Top - TicketOutline.Top), CDbl(txtIMGWidth.Text), CDbl(txtIMGHeight.Text), "IMAGE")
        End If
        ' Val reads the leading number and gives 0 when there is none, so "3.5in" stores 3.5 and
        ' "abc" stores 0.
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "UPDATE [TTemplateIDs] SET [Width]=" & Val(WidthText.Text) & ",[Height]=" & Val(HeightText.Text) & " WHERE [anID]=" & theSelectedTemplateID)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error adding this ticket template's ID entry: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
        End If
        ' Margins go in a separate update, and a blank margin box stores 0.
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "UPDATE [TTemplateIDs] SET [TopMargin]=" & Val(txtMargTOP.Text) & ",[LeftMargin]=" & Val(txtMargLEFT.Text) & " WHERE [anID]=" & theSelectedTemplateID)
        MsgBox("Template Saved!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "OK")

    End Sub

    ''' <summary>
    ''' Stores the current layout as a new template under a name the user types, then reloads the
    ''' list and selects it.
    ''' </summary>
    Private Sub SaveAsNewButn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveAsNewButn.Click
        'put into db
        Dim a As Integer
        Dim theRecordSet As DataSet
        Dim aName As String
        Dim SelectedName As String
' A rejected name loops back to the prompt, and a blank or cancelled entry ends the save without
' writing anything.
Retry:
        aName = InputBox("Enter a name for this ticket design", "New Ticket Template")
        If Trim(aName) = "" Then Exit Sub

        SelectedName = aName
        If Not NoneOfTheseChars(aName) Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Ticket Template Name", MsgBoxStyle.Information, "Sorry")
            GoTo Retry
        End If
        theDBClass.doExecute("MT_DBases\Tickets.mdb", "INSERT INTO [TTemplateIDs] ([Width],[Height],[TicketTemplateName]) VALUES (" & Val(WidthText.Text) & ", " & Val(HeightText.Text) & ",'" & (aName) & "')")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error adding a new ticket template ID: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If

        theRecordSet = New DataSet
        ' The row just inserted is assumed to hold the largest anID, which then becomes the
        ' template the objects are saved under.
        theRecordSet = theDBClass.getGlbDataset("MT_DBases\Tickets.mdb", "SELECT Max(anID) AS [theVal] FROM [TTemplateIDs]")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error adding a new ticket template ID: " & theDBClass.DBErrorString, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
        Else
            Try
                ' An empty result or a null maximum makes CInt throw, and the save stops after the
                ' message.
                theSelectedTemplateID = CInt(theRecordSet.Tables(0).Rows(0).Item("theVal"))
            Catch ex As Exception
                MsgBox("There was an error adding a new ticket template ID: " & ex.Message, MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Sorry")
                Exit Sub
            End Try
            ' Writes every current box and the image under the new ID. Its own DELETE finds no
            ' rows for a fresh ID.
            SaveChangesBtun_Click(sender, e)
            ' theObjectCount is kept across the template list reload and restored afterward.
            a = theObjectCount
            Call loadTicketTemplates()
            theObjectCount = a
            'now select from the list
            For i As Integer = 0 To TicketList.Items.Count - 1
                ' Each item is selected in turn until its text equals the typed name. If none
                ' matches, the last item stays selected.
                TicketList.SelectedIndex = i
                If SelectedName = TicketList.SelectedItem Then Exit For
            Next
            ' Setting SelectedIndex does not raise Click, so the load handler is called directly
            ' to rebuild the boxes from what was just saved.
            TicketList_Click(sender, e)
        End If


    End Sub

    Private Sub btnChangeIMG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeIMG.Click

        frmGetImageName.ShowDialog()
        ' The picture is swapped only if the file named by TicketEditorImageName exists once the
        ' dialog closes. The old image is disposed after the new one is shown, so the box is never
        ' left holding a disposed image.
        If IO.File.Exists(TicketEditorImageName) Then
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(TicketEditorImageName)
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Both size boxes share this handler. It does nothing during formLoad, or while either box is
    ''' empty or not numeric, so a half-typed value never reaches doImageSizeUpdate.
    ''' </summary>
    Private Sub txtIMGWidth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIMGHeight.TextChanged, txtIMGWidth.TextChanged
        If txtIMGWidth.Text = "" Or txtIMGHeight.Text = "" Or formLoad Then Exit Sub
        If Not IsNumeric(txtIMGWidth.Text) Or Not IsNumeric(txtIMGHeight.Text) Then Exit Sub
        doImageSizeUpdate(CDbl(txtIMGWidth.Text), CDbl(txtIMGHeight.Text))
        PictureBox1.Width = CInt(txtIMGWidth.Text)
        PictureBox1.Height = CInt(txtIMGHeight.Text)
        ' SelectShape frames the picture with a 50-twip margin on each side. A 200-pixel-wide
        ' image gets a frame 200 + PixelsFromTwipsX(100) pixels wide, moved left by
        ' PixelsFromTwipsX(50).
        SelectShape.Left = PictureBox1.Left - PixelsFromTwipsX(50)
        SelectShape.Top = PictureBox1.Top - PixelsFromTwipsY(50)
        SelectShape.Width = PictureBox1.Width + PixelsFromTwipsX(50 * 2)
        SelectShape.Height = PictureBox1.Height + PixelsFromTwipsY(50 * 2)

    End Sub

    ''' <summary>
    ''' A right-button press records the grab point inside the picture. The move handler measures
    ''' its drag from there.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = MouseButtons.Right Then
            delX = e.X
            delY = e.Y
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button = MouseButtons.Right Then
            ' Moving by the cursor's offset from the grab point keeps the same spot under the
            ' cursor while dragging. doPosition is then given the new location, and the selection
            ' frame is redrawn around it.
            PictureBox1.Left = PictureBox1.Left + (e.X - delX)
            PictureBox1.Top = PictureBox1.Top + (e.Y - delY)
            doPosition(PictureBox1, PictureBox1.Left, PictureBox1.Top)
            SelectShape.Left = PictureBox1.Left - PixelsFromTwipsX(50)
            SelectShape.Top = PictureBox1.Top - PixelsFromTwipsY(50)
            SelectShape.Width = PictureBox1.Width + PixelsFromTwipsX(50 * 2)
            SelectShape.Height = PictureBox1.Height + PixelsFromTwipsY(50 * 2)
        End If
    End Sub

End Class
