' Handles seat selection and editing on the seating-chart form. The pointer moves a magnifier over
' the seat grid in ctlImage. Clicks toggle seats into a selection, whose indices ListBox1 keeps as
' strings. The action buttons then make each listed seat plain, removed, ADA or obstructed, give
' it a section, or name it in sequence. Each seat's Tag is a selected flag ('Y' or 'N') followed
' by a kind digit: '0' plain, '2' removed, '3' ADA, '8' obstructed. KnownAs holds the seat's name,
' with an optional '$ADA$', '$OBS$' or '$REMOVE$' marker. MouseMove sets whichSeat and copies that
' seat's Tag into ImgMagnify.Tag, MouseDown records whether Shift or the right button was used,
' and Click acts on both; editing actions repaint through PaintSeat and finish with endPaint.
Partial Public Class frmMakeSC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every seat in the row picked by RowScroll within the current quadrant to a plain
    ''' unsold seat named by its RC. It then scrolls one row down, so repeated clicks walk down the
    ''' chart.
    ''' </summary>
    Private Sub RevertButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevertButn.Click
        WorkWasSaved = False
        ' Seats are laid out 2700 per quadrant and 75 per row, and quadrants 3 and 4 read
        ' RowScroll offset by 36. Example: thisQuad 3 with RowScroll at 40 gives 5401 +
        ' (40-36-1)*75 = 5626.
        Dim offset As Integer = ((thisQuad - 1) * 2700) + 1
        offset += (IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) - 1) * 75

        Dim i As Integer = offset
        ' Runs only while seats share the first seat's Top, so it stops at the first seat of the
        ' next row; ListBox1 is left untouched.
        Do While ctlImage(offset).Top = ctlImage(i).Top
            ctlImage(i).Tag = "N0"
            ctlImage(i).KnownAs = ctlImage(i).RC
            PaintSeat(i, ASeatImg)
            ctlImage(i).CustomerID = 0
            i += 1
        Loop

        WorkWasSaved = False
        endPaint()
        SeatsCreatedLabels()

        ' IIf adds 0 at Maximum, so the scroll value never goes past its limit.
        RowScroll.Value += IIf(RowScroll.Value < RowScroll.Maximum, 1, 0)
    End Sub

    ''' <summary>
    ''' Makes each selected seat a removed seat: kind '2', the reserved image, the '$REMOVE$' marker
    ''' in place of a name, and customer, PrModel and section cleared. Other handlers test this
    ''' marker to keep removed seats out of selection and sectioning.
    ''' </summary>
    Private Sub RemoveButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveButn.Click
        WorkWasSaved = False
        ' Walking the list from the end keeps RemoveAt from shifting entries not yet visited; each
        ' loop here that removes from ListBox1 does the same.
        For w As Integer = ListBox1.Items.Count - 1 To 0 Step -1
            Dim x As Integer = CInt(ListBox1.Items(w).ToString)

            ctlImage(x).Tag = "N2"
            PaintSeat(x, RsrvdImg)
            ctlImage(x).KnownAs = "$REMOVE$"
            ctlImage(x).CustomerID = 0
            ctlImage(x).PrModel = 0
            ctlImage(x).SectionID = 0
            ListBox1.Items.RemoveAt(w)
        Next
        endPaint()
        SeatsCreatedLabels()
        WorkWasSaved = False

    End Sub

    ''' <summary>
    ''' Restores each selected seat to a plain unsold seat whose name is its RC again, dropping any
    ''' ADA, obstruction or removed state.
    ''' </summary>
    Private Sub BacktoSeatButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BacktoSeatButn.Click
        WorkWasSaved = False

        Dim w As Integer
        Dim x As Integer

        For w = ListBox1.Items.Count - 1 To 0 Step -1
            x = CInt(ListBox1.Items(w).ToString())

            ctlImage(x).Tag = "N0"
            ctlImage(x).KnownAs = ctlImage(x).RC
            ctlImage(x).CustomerID = 0
            PaintSeat(x, ASeatImg)
            ListBox1.Items.RemoveAt(w)
        Next
        endPaint()
        SeatsCreatedLabels()
        WorkWasSaved = False

    End Sub

    ''' <summary>
    ''' Marks each selected seat ADA. KnownAs becomes just the '$ADA$' marker, so an earlier name is
    ''' lost until GOButn names the seat again, keeping the marker as a prefix.
    ''' </summary>
    Private Sub ADAButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ADAButn.Click
        WorkWasSaved = False

        Dim w As Integer
        Dim x As Integer

        For w = ListBox1.Items.Count - 1 To 0 Step -1
            x = CInt(ListBox1.Items(w).ToString())

            ctlImage(x).Tag = "N3"
            ctlImage(x).KnownAs = "$ADA$"
            ctlImage(x).CustomerID = 0
            PaintSeat(x, ADAImage)
            ListBox1.Items.RemoveAt(w)
        Next
        endPaint()

        SeatsCreatedLabels()

        WorkWasSaved = False

    End Sub

    ''' <summary>
    ''' Works like the ADA action but uses kind '8', the '$OBS$' marker and the obstructed image.
    ''' </summary>
    Private Sub ObstructButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObstructButn.Click
        WorkWasSaved = False
        Dim w As Integer
        Dim x As Integer

        For w = ListBox1.Items.Count - 1 To 0 Step -1
            x = CInt(ListBox1.Items(w).ToString())

            ctlImage(x).Tag = "N8"
            ctlImage(x).KnownAs = "$OBS$"
            ctlImage(x).CustomerID = 0
            PaintSeat(x, AOImage)
            ListBox1.Items.RemoveAt(w)
        Next
        endPaint()
        SeatsCreatedLabels()

        WorkWasSaved = False

    End Sub

    ''' <summary>
    ''' Moves the magnifier onto the seat under the pointer in the current quadrant and shows that
    ''' seat's name and section. Returns at once while seats are not loaded (ctlImage(1).RC unset),
    ''' or when the pointer is less than 22 pixels from the left or 14 from the top.
    ''' </summary>
    Private Sub mainPicture_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mainPicture.MouseMove
        If ctlImage(1).RC Is Nothing Then Exit Sub
        If e.X - 22 < 0 Or e.Y - 14 < 0 Then Exit Sub

        Dim seatQuad As Integer
        Dim row As Integer

        ' Snaps to the 12-pixel seat grid, whose columns sit 2 pixels left of each multiple of 12:
        ' e.X 50 gives 4*12-2 = 46.
        Dim col As Integer = e.X \ 12
        col = col * 12 - 2

        ' Rows snap to multiples of 14: e.Y 30 gives 28.
        row = e.Y \ 14
        row *= 14

        Dim i As Integer = 1
        ' Finds where the current quadrant starts. The three characters after the first of RC are
        ' read as a row number, and rows 1-36, 37-72, 73-108 and 109 up belong to quadrants 1 to
        ' 4. Quadrant 1 starts at index 1.
        For i = 1 To UBound(ctlImage)
            If Val(ctlImage(i).RC.Substring(1, 3)) >= 109 And thisQuad = 4 Then Exit For
            If Val(ctlImage(i).RC.Substring(1, 3)) >= 73 And thisQuad = 3 Then Exit For
            If Val(ctlImage(i).RC.Substring(1, 3)) >= 37 And thisQuad = 2 Then Exit For
            If thisQuad = 1 Then
                i = 1
                Exit For
            End If
        Next
        Dim index As Integer = i
        seatQuad = thisQuad
        ' Scans forward for the seat whose Left and Top match the snapped point. Gives up on an
        ' empty RC, on reaching a seat of another quadrant, or past index 10800.
        Do While seatQuad = thisQuad
            If ctlImage(index).RC = "" Then
                Exit Do
            End If

            If ctlImage(index).Left = col And ctlImage(index).Top = row Then
                Exit Do
            End If
            If Val(ctlImage(index).RC.Substring(1, 3)) >= 109 Then
                seatQuad = 4
            ElseIf Val(ctlImage(index).RC.Substring(1, 3)) >= 73 Then
                seatQuad = 3
            ElseIf Val(ctlImage(index).RC.Substring(1, 3)) >= 37 Then
                seatQuad = 2
            Else
                seatQuad = 1
            End If
            index += 1
            If index > 10800 Then Exit Sub
        Loop
        If seatQuad <> thisQuad Then Exit Sub

        If ctlImage(index).RC = "" Then Exit Sub

        ImgMagnify.Left = ctlImage(index).Left - 1
        ImgMagnify.Top = ctlImage(index).Top - 1

        SelectedSeatLbl.Text = ""
        SectionLbl.Text = ""
        ' ADA and obstructed names begin with a five-character marker, so Substring(5) shows the
        ' name without it.
        If ctlImage(index).KnownAs.IndexOf("$ADA$") <> -1 Or ctlImage(index).KnownAs.IndexOf("$OBS$") <> -1 Then
            SelectedSeatLbl.Text = ctlImage(index).KnownAs.Substring(5)
        Else
            SelectedSeatLbl.Text = ctlImage(index).KnownAs
        End If

        col = ctlImage(index).SectionID

        ' SectionList entries read 'name|id'. The label takes the name of the entry whose id
        ' equals the seat's SectionID and stays blank when none matches.
        For row = 0 To SectionList.Items.Count - 1
            Dim seatAry() As String = (SectionList.Items(row).ToString).Split("|"c)
            If CInt(seatAry(1)) = col Then
                SectionLbl.Text = seatAry(0).Trim
                Exit For
            End If
        Next

        ' ImgMagnify_Click reads these two to decide which seat to toggle and whether it is
        ' currently selected.
        ImgMagnify.Tag = ctlImage(index).Tag
        whichSeat = index

    End Sub

    ''' <summary>
    ''' MouseDown fires before Click. It records for ImgMagnify_Click whether to select a block: -1
    ''' (True) with Shift held or the right button, otherwise 0.
    ''' </summary>
    Private Sub ImgMagnify_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgMagnify.MouseDown
        ShiftIsDown = 0
        If Control.ModifierKeys = Keys.Shift Or e.Button = MouseButtons.Right Then
            ShiftIsDown = -1
        End If
    End Sub

    ''' <summary>
    ''' Toggles the seat under the magnifier in or out of the selection. When ShiftIsDown was set,
    ''' it instead selects the rectangle of seats between that seat and one already selected.
    ''' </summary>
    Private Sub ImgMagnify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgMagnify.Click
        Dim EndSeat As Integer
        Dim index As Integer
        Dim w As Integer
        Dim x As Integer

        Dim y As Integer
        Dim qq As Integer

        NumbText.Focus()
        If ShiftIsDown Then
            index = whichSeat
            ' Looks for an anchor: first an already-selected seat to the right in the same row,
            ' then one to the left. Reaching index 0 leaves x on the clicked seat.
            Do While ctlImage(index).Top = ctlImage(whichSeat).Top And index < ctlImageCount
                index += 1
                If ctlImage(index).Tag.Substring(0, 1) = "Y" Then
                    x = index
                    y = 1
                    Exit Do
                End If
            Loop
            If y <> 1 Then
                index = whichSeat
                y = 0
                Do While ctlImage(index).Top = ctlImage(whichSeat).Top
                    index -= 1
                    If index = 0 Then
                        x = whichSeat
                        Exit Do
                    End If
                    If ctlImage(index).Tag.Substring(0, 1) = "Y" Then
                        y = 1
                        x = index
                        Exit Do
                    End If
                Loop
            End If

            ' With no anchor in the row, block selection across rows is refused on tab index 3.
            ' Otherwise the first selected seat up to MaxSeating becomes the anchor; if there is
            ' none, the click falls through to a single toggle at bypass.
            If y <> 1 Then
                If TabControl1.SelectedIndex = 3 Then
                    MsgBox("'Block Seat Selection' across rows can not be used in this step... ", MsgBoxStyle.Information, "Sorry")
                    Exit Sub
                End If
                For index = 1 To MaxSeating
                    If ctlImage(index).Tag.Substring(0, 1) = "Y" Then
                        If index <> whichSeat Then
                            x = index
                            Exit For
                        End If
                    End If
                Next
                If index = MaxSeating + 1 Then GoTo bypass
            End If
            ' Sets the corners so x ends as the top-left seat and whichSeat as the bottom-right.
            ' If the corners lie on the other diagonal, each is replaced by the seat in its own
            ' row at the other corner's Left, found by walking indices down from one corner and up
            ' from the other. Otherwise the two are swapped when needed.
            If x < whichSeat Then
                If ctlImage(whichSeat).Left < ctlImage(x).Left Then
                    w = x
                    Do While ctlImage(w).Left <> ctlImage(whichSeat).Left
                        w -= 1
                        If w = 0 Then
                            Exit Do
                        End If
                    Loop

                    index = whichSeat
                    Do While ctlImage(index).Left <> ctlImage(x).Left
                        index += 1
                        If index = ctlImageCount + 1 Then
                            Exit Do
                        End If
                    Loop
                    whichSeat = index
                    x = w
                End If
            Else
                If ctlImage(whichSeat).Left > ctlImage(x).Left Then
                    w = whichSeat
                    Do While ctlImage(w).Left <> ctlImage(x).Left
                        w -= 1
                        If w = 0 Then
                            Exit Do
                        End If
                    Loop

                    index = x
                    Do While ctlImage(index).Left <> ctlImage(whichSeat).Left
                        index += 1
                        If index = ctlImageCount + 1 Then
                            Exit Do
                        End If
                    Loop
                    whichSeat = index
                    x = w
                Else
                    w = whichSeat
                    whichSeat = x
                    x = w
                End If
            End If

            ' qq is the rectangle's width in 12-pixel seat steps: Lefts 46 and 94 give qq = 4, so
            ' five seats per row.
            qq = CInt((ctlImage(whichSeat).Left - ctlImage(x).Left) / 12)
            w = x
            y = 0
            EndSeat = w
            ' Fills the rectangle row by row. EndSeat is the current row's first seat and y the
            ' column reached. When y reaches qq, the walk jumps to the next row's seat at x's
            ' Left, and it stops once whichSeat has been painted.
            Do While w <= whichSeat
                PaintSeat(w, SelectedImage)
                ctlImage(w).Tag = "Y" & ctlImage(w).Tag.Substring(1)

                For index = 0 To ListBox1.Items.Count - 1
                    If CInt(ListBox1.Items(index).ToString) = w Then Exit For
                Next
                ' The For leaves index equal to Count only when no entry matched, so a seat is
                ' never listed twice.
                If index = ListBox1.Items.Count Then
                    ListBox1.Items.Add(CStr(w))
                End If
                y = CInt((ctlImage(w).Left - ctlImage(EndSeat).Left) / 12)
                w += 1
                If y = qq Then
                    If w = whichSeat + 1 Then
                        Exit Do
                    End If
                    Do While ctlImage(w).Top = ctlImage(EndSeat).Top
                        w += 1
                        If w = ctlImageCount + 1 Then Exit Do
                    Loop
                    If w = ctlImageCount Then
                        Exit Do
                    End If
                    Do While ctlImage(w).Left <> ctlImage(x).Left
                        w += 1
                        If w = ctlImageCount + 1 Then Exit Do
                    Loop
                    EndSeat = w
                    y = 0
                End If
            Loop
            endPaint()

            Exit Sub
        End If
bypass:
        ' Single toggle. An unselected seat is selected unless it carries '$REMOVE$', which only
        ' tab index 1 allows.
        If ImgMagnify.Tag.ToString.Substring(0, 1) = "N" Then

            If TabControl1.SelectedIndex = 1 Or (TabControl1.SelectedIndex <> 1 And ctlImage(whichSeat).KnownAs <> "$REMOVE$") Then
                PaintSeat(whichSeat, SelectedImage)
                ctlImage(whichSeat).Tag = "Y" & Mid(ctlImage(whichSeat).Tag, 2)
                ListBox1.Items.Add(CStr(whichSeat))
            End If
        Else

            ' Deselecting restores the image for the seat's kind. A plain seat shows the current
            ' step's image when that step applies to it: a PrModel on tab 4, a name on tab 3
            ' (CustomerID -1, set by GOButn), or a section on tab 2.
            Select Case ctlImage(whichSeat).Tag.Substring(1, 1)
                Case "0"
                    If TabControl1.SelectedIndex = 4 And ctlImage(whichSeat).PrModel <> 0 Then
                        PaintSeat(whichSeat, Step5Img)
                    ElseIf TabControl1.SelectedIndex = 3 And ctlImage(whichSeat).CustomerID = -1 Then
                        PaintSeat(whichSeat, Step4Img)
                    ElseIf TabControl1.SelectedIndex = 2 And ctlImage(whichSeat).SectionID <> 0 Then
                        PaintSeat(whichSeat, Step3Img)
                    Else
                        PaintSeat(whichSeat, ASeatImg)
                    End If

                Case "3"
                    PaintSeat(whichSeat, ADAImage)
                Case "8"
                    PaintSeat(whichSeat, AOImage)
                Case Else
                    PaintSeat(whichSeat, RsrvdImg)
            End Select
            ctlImage(whichSeat).Tag = "N" & ctlImage(whichSeat).Tag.Substring(1, 1)
            ' Removes every matching entry, in case the index was listed more than once.
            For index = ListBox1.Items.Count - 1 To 0 Step -1
                If CInt(ListBox1.Items(index).ToString) = CDbl(CStr(whichSeat)) Then
                    ListBox1.Items.RemoveAt(index)
                End If
            Next
        End If
        endPaint()
        ' Refreshes the magnifier's copy of the Tag, so the next click on the same spot toggles
        ' back.
        ImgMagnify.Tag = ctlImage(whichSeat).Tag
    End Sub

    ''' <summary>
    ''' Enter runs DoSeatsButn_Click; setting Handled stops the TextBox from processing the key
    ''' itself.
    ''' </summary>
    Private Sub NumbText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumbText.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            DoSeatsButn_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Empties the selection and sets each seat's unselected image and Tag from its kind. Seats
    ''' marked '$REMOVE$' are forced back to kind '2'.
    ''' </summary>
    Private Sub CancelSelectionButn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSelectionButn.Click
        For i As Integer = ListBox1.Items.Count - 1 To 0 Step -1
            Dim index As Integer = CInt(ListBox1.Items(i))
            If ctlImage(index).KnownAs.IndexOf("$REMOVE$") <> -1 Then
                ctlImage(index).Tag = "N2"
                PaintSeat(index, RsrvdImg)
            Else
                If ctlImage(index).Tag.Substring(1, 1) = "3" Then
                    PaintSeat(index, ADAImage)
                    ctlImage(index).Tag = "N3"
                ElseIf ctlImage(index).Tag.Substring(1, 1) = "8" Then
                    PaintSeat(index, AOImage)
                    ctlImage(index).Tag = "N8"
                Else
                    PaintSeat(index, ASeatImg)
                    ctlImage(index).Tag = "N0"
                End If
            End If
            ListBox1.Items.RemoveAt(i)
        Next
        endPaint()
    End Sub

    ''' <summary>
    ''' Gives every selected seat the section chosen in SectionList ('name|id') and then deselects
    ''' them all. Seats marked '$REMOVE$' are only repainted as reserved. Needs a selected entry
    ''' other than 'NONE ASSIGNED'.
    ''' </summary>
    Private Sub AssignBySelectionButn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AssignBySelectionButn.Click
        If SectionList.SelectedIndex = -1 Then Exit Sub
        If SectionList.Text = "NONE ASSIGNED" Or SectionList.Text = "" Then Exit Sub
        WorkWasSaved = False
        For i As Integer = ListBox1.Items.Count - 1 To 0 Step -1
            Dim index As Integer = CInt(ListBox1.Items(i).ToString)
            Dim seatAry() As String = SectionList.Text.Split("|"c)
            If ctlImage(index).KnownAs.IndexOf("$REMOVE$") = -1 Then
                ctlImage(index).SectionID = CInt(seatAry(1))
                ' Step3Img is painted first and then overdrawn for ADA and obstructed seats, so
                ' those keep their own icon while still taking the section.
                PaintSeat(index, Step3Img)
                If ctlImage(index).Tag.Substring(1, 1) = "3" Then
                    PaintSeat(index, ADAImage)
                ElseIf ctlImage(index).Tag.Substring(1, 1) = "8" Then
                    PaintSeat(index, AOImage)
                End If
            Else
                PaintSeat(index, RsrvdImg)
            End If
            ctlImage(index).Tag = "N" & ctlImage(index).Tag.Substring(1, 1)
            ListBox1.Items.RemoveAt(i)
        Next
        endPaint()
    End Sub

    ''' <summary>
    ''' Same effect as CancelSelectionButn.
    ''' </summary>
    Private Sub CancelSelect2Butn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelSelect2Butn.Click
        CancelSelectionButn_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Switching tabs reloads the seats through loadseats unless ignoreThis is set.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If ignoreThis Then Exit Sub
        loadseats()
    End Sub

    ''' <summary>
    ''' Names the selected seats of one row in sequence, starting from StartWithText and stepping
    ''' with CalcNextSeat. The start must not begin with a digit, because CalcNextSeat splits a name
    ''' into a prefix and a trailing number.
    ''' </summary>
    Private Sub GOButn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GOButn.Click
        If StartWithText.Text = "" OrElse IsNumeric(StartWithText.Text.Substring(0, 1)) Then
            MsgBox("The seat designator MUST BEGIN with a letter, i.e. 'A101'" & vbCrLf & vbCrLf & StartWithText.Text & " is illegal", MsgBoxStyle.Critical, "Sorry")
            StartWithText.Focus()
            Exit Sub
        End If

        Dim index As Integer
        Dim ndex As Integer
        Dim w As Integer
        Dim z As Integer
        Dim q As Integer
        Dim yy As Integer
        Dim thiskey As String = "The First SELECTED SEAT (on the " & IIf(BeginL.Checked, "LEFT", "RIGHT") & ") will be assigned: " & StartWithText.Text
        thiskey &= vbCrLf & vbCrLf
        thiskey &= "The Next SELECTED SEAT to its " & IIf(BeginL.Checked, "RIGHT", "LEFT")
        ' The preview shows the second name exactly as CalcNextSeat will produce it under the
        ' current increment options.
        Dim thisIs As String = CalcNextSeat(StartWithText.Text)
        thiskey &= " will be assigned: " & thisIs
        Dim z1 As DialogResult = CType(MsgBox(thiskey, MsgBoxStyle.Information + _
              MsgBoxStyle.OkCancel, "OK to Continue?"), DialogResult)
        If z1 = System.Windows.Forms.DialogResult.Cancel Then Exit Sub

        If ListBox1.Items.Count = 0 Then
            MsgBox("You must 'select' the seats to have them assigned in this part of the process...", MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End If
        WorkWasSaved = False

        ' 10801 is above every seat index, so this finds the lowest selected index. Only that
        ' seat's row gets named.
        index = 10801
        For w = 0 To ListBox1.Items.Count - 1
            If CInt(ListBox1.Items(w).ToString) < index Then
                index = CInt(ListBox1.Items(w).ToString)
            End If
        Next
        yy = ctlImage(index).Top

        ' Starting on the right moves the start to the highest selected index in that row and
        ' walks left with q = -1; otherwise the walk goes right with q = 1.
        If BeginR.Checked Then
            For w = 0 To ListBox1.Items.Count - 1
                If CInt(ListBox1.Items(w).ToString) > index And ctlImage(CInt(ListBox1.Items(w).ToString)).Top = yy Then
                    index = CInt(ListBox1.Items(w).ToString)
                End If
            Next
            q = -1
        Else
            q = 1
        End If
        z = index

        ' The start name keeps any ADA or obstructed marker as a prefix, so the seat stays
        ' flagged.
        If ctlImage(z).KnownAs.IndexOf("$ADA$") <> -1 Then
            ctlImage(z).KnownAs = "$ADA$" + StartWithText.Text
        ElseIf ctlImage(z).KnownAs.IndexOf("$OBS$") <> -1 Then
            ctlImage(z).KnownAs = "$OBS$" + StartWithText.Text
        Else
            ctlImage(z).KnownAs = StartWithText.Text
        End If

        ' CustomerID -1 marks a named seat; ImgMagnify_Click uses it to redraw Step4Img on tab
        ' index 3.
        ctlImage(z).CustomerID = -1

        PaintSeat(z, Step4Img)
        ctlImage(z).Tag = "N" & ctlImage(z).Tag.Substring(1, 1)
        For yy = ListBox1.Items.Count - 1 To 0 Step -1
            If CInt(ListBox1.Items(yy).ToString) = z Then
                ListBox1.Items.RemoveAt(yy)
                Exit For
            End If
        Next

        ' Walks the row from the start in direction q. Only selected seats take a name, derived
        ' from the last named seat with markers stripped, so unselected seats in between use up no
        ' number. Example with step 1: selected seats at row positions 1, 2 and 4, started at
        ' A101, become A101, A102 and A103. Selected seats in other rows stay selected.
        ndex = z + q
        Do While ctlImage(ndex).Top = ctlImage(index).Top
            If ctlImage(ndex).Tag.Substring(0, 1) = "Y" Then

                ctlImage(ndex).Tag = "N" & ctlImage(ndex).Tag.Substring(1, 1)
                thisIs = CalcNextSeat(ctlImage(z).KnownAs.Replace("$ADA$", "").Replace("$OBS$", ""))
                z = ndex

                ' The marker prefix comes from this seat's own kind digit, not from the previous
                ' seat.
                ctlImage(z).KnownAs = If(ctlImage(z).Tag.Substring(1, 1) = "3", "$ADA$", If(ctlImage(z).Tag.Substring(1, 1) = "8", "$OBS$", "")) & thisIs
                ctlImage(z).CustomerID = -1
                PaintSeat(z, Step4Img)
                For yy = ListBox1.Items.Count - 1 To 0 Step -1
                    If CInt(ListBox1.Items(yy).ToString) = ndex Then
                        ListBox1.Items.RemoveAt(yy)
                        Exit For
                    End If
                Next
            End If
            ndex += q
            If ndex = ctlImageCount + 1 Or ndex = 0 Then Exit Do
        Loop

        endPaint()

    End Sub

    ''' <summary>
    ''' Splits a name into its prefix and trailing digits, then adds the chosen increment: 1, 2, or
    ''' the value in IncText. 'A101' with +1 gives 'A102' and 'B9' with +2 gives 'B11'. Leading
    ''' zeros are dropped, so 'A009' gives 'A10', and a name without trailing digits counts from 0,
    ''' so 'AB' gives 'AB1'.
    ''' </summary>
    Private Function CalcNextSeat(ByVal thisSeat As String) As String
        Dim x As String
        Dim b1 As Integer

        Dim x1 As Integer = thisSeat.Length - 1

        ' x1 stops on the last non-digit; the x1 > 0 guard keeps the first character in the
        ' prefix.
        Do While IsNumeric(thisSeat.Substring(x1, 1)) And x1 > 0
            x1 -= 1
        Loop
        b1 = CInt(Val(thisSeat.Substring(x1 + 1)))

        ' Each checked option adds its increment on its own, so two checked options would add up.
        If IncrOpt1.Checked Then b1 += 1
        If IncrOpt2.Checked Then b1 += 2
        If IncrOptX.Checked Then b1 = CInt(b1 + Val(IncText.Text))

        x = thisSeat.Substring(0, x1 + 1) & CStr(b1)
        Return x
    End Function

    ''' <summary>
    ''' Same effect as CancelSelectionButn.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        CancelSelectionButn_Click(sender, e)
    End Sub

End Class
