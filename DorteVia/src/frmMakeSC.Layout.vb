' Builds and edits a theater seating plan of up to 10,800 seats, held in the shared ctlImage array
' as four quadrants of 36 rows by 75 seats (slots 1–2700, 2701–5400, 5401–8100 and 8101–10800). On
' load, the form fills the grid with default seat codes and takes its capacity choices, plan names
' and sections from the database through theDBClass. loadseats then either reads a stored plan
' table or builds a blank plan, and draws one quadrant. Drawing goes through startPaint, then
' PaintSeat calls into the offscreen lBitmap through lGraphics, then endPaint to show the result
' in mainPicture. The chosen quadrant (thisQuad), the row scroller and the ignoreThis flag are
' shared by the quadrant buttons, the scroller handler and DoSeatsButn_Click, which shapes the
' selected row with the "$REMOVE$" marker, while WorkWasSaved tracks unsaved edits for the exit
' prompt.
Partial Public Class frmMakeSC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every slot with default codes before any plan is chosen; a database error ends the
    ''' method early, leaving ignoreThis and WorkWasSaved unchanged and the tabs and refresh button
    ''' disabled.
    ''' </summary>
    Private Sub frmMakeSC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Namenum, i, j As Integer
        Dim theDS As DataSet

        form = Me

        'Namenum will hold the "mapping number" for the each and every seat
        'even though they are not all shown at any one time, when you view
        'a particular seating area, this variable will hold the first
        'number that represents the value for the top 'left' seat and
        'the rest will correlate appropriately...
        Namenum = 1
        For j = 0 To 3
            For i = 1 To 36
                For k As Integer = 1 To 75
                    ' Seat codes add 36 to the row for the lower quadrants (j = 2, 3) and 75 to
                    ' the seat for the right-hand ones (j = 1, 3); for j = 1, i = 1, k = 1 the
                    ' slot is 2701 and KnownAs becomes R001S076.
                    ctlImage(Namenum).KnownAs = "R" & Format(IIf(j = 2 Or j = 3, 36, 0) + i, "000")
                    ctlImage(Namenum).KnownAs = ctlImage(Namenum).KnownAs & "S" & Format(IIf(j = 1 Or j = 3, 75, 0) + k, "000")
                    ctlImage(Namenum).SectionID = 0
                    ctlImage(Namenum).CustomerID = 0
                    ctlImage(Namenum).PrModel = 0
                    ' RC numbers rows by j * 36 + i instead, so the same slot 2701 gets RC
                    ' R037C076 while its KnownAs row stays 001.
                    ctlImage(Namenum).RC = "R" & Format(j * 36 + i, "000")
                    ctlImage(Namenum).RC = ctlImage(Namenum).RC & "C" & Format(IIf(j = 1 Or j = 3, 75, 0) + k, "000")

                    ' Screen position depends only on row and seat within the quadrant, so all
                    ' four quadrants share the same pixels: seat 3 of row 2 sits at Left 46, Top
                    ' 28 in every quadrant.
                    ctlImage(Namenum).Left = 10 + k * 12
                    ctlImage(Namenum).Top = i * 14

                    Namenum += 1
                Next


            Next
        Next

        ' Each capacity choice is a whole number of 2700-seat quadrants, so the list index plus
        ' one is the number of quadrants in use.
        TotCap.Items.Add("2700")
        TotCap.Items.Add("5400")
        TotCap.Items.Add("8100")
        TotCap.Items.Add("10800")
        ' Changing SelectedIndex raises TotCap_SelectedIndexChanged, which enables the quadrant
        ' buttons and refreshes the seat count label.
        TotCap.SelectedIndex = 0


        thisQuad = 1
        MaxSeating = (TotCap.SelectedIndex + 1) * 2700

        RowIcon.Left = 10
        RowIcon.Top = mainPicture.Top
        ImgMagnify.Parent = mainPicture


        theDS = New DataSet
        ' A new plan (whichKindofPlan 0) needs no plan list; otherwise the stored plan names are
        ' listed so loadseats can read the one picked.
        If whichKindofPlan = 0 Then
            SeatPlanList.Visible = False
        Else
            SeatPlanList.Visible = True
            theDS = theDBClass.getMT_ProjectTbl("SELECT [planName] FROM [seatPlans] ORDER BY [planName]")

            ' Failure is reported through DBErrorString rather than an exception, so it has to be
            ' checked after each query.
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the Seat Plan Names: " & theDBClass.DBErrorString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Sorry")
                TabControl1.Enabled = False
                RefreshViewButn.Enabled = False
                Exit Sub
            ElseIf Not theDS Is Nothing Then
                If theDS.Tables(0).Rows.Count <> 0 Then
                    For Namenum = 0 To theDS.Tables(0).Rows.Count - 1
                        SeatPlanList.Items.Add(theDS.Tables(0).Rows(Namenum).Item("planName"))
                    Next
                    ' No plan is preselected, so loadseats will not read a stored plan until the
                    ' user picks one.
                    SeatPlanList.SelectedIndex = -1
                    frmLabel.Text = "Modify a Plan"
                    theDS.Clear()
                    theDS.Dispose()
                End If
            End If
        End If

        SectionList.Items.Clear()
        theDS = theDBClass.getMT_ProjectTbl("SELECT * FROM [TheaterSections] ORDER BY [SectionDesc]")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THEATER_SECTIONS: " & theDBClass.DBErrorString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Sorry")
            TabControl1.Enabled = False
            RefreshViewButn.Enabled = False
            Exit Sub
        ElseIf Not theDS Is Nothing Then
            If theDS.Tables(0).Rows.Count <> 0 Then
                For Namenum = 0 To theDS.Tables(0).Rows.Count - 1
                    ' Each entry carries its section ID after a pipe, padded with 200 spaces so
                    ' the ID sits far to the right of the description text.
                    SectionList.Items.Add(theDS.Tables(0).Rows(Namenum).Item("SectionDesc") & Space(200) & "|" & theDS.Tables(0).Rows(Namenum).Item("SectionID"))
                Next
            End If
        End If
        SectionList.SelectedIndex = -1

        ' Setup is finished, so scroller events are handled again and nothing yet counts as
        ' unsaved.
        ignoreThis = False
        WorkWasSaved = True
    End Sub
    ''' <summary>
    ''' Closing with unsaved work asks first; Yes re-enables the main form's plan menu and disposes
    ''' this form, and No switches to the tab at index 5.
    ''' </summary>
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Dim theResult As DialogResult = DialogResult.Yes
        If Not WorkWasSaved Then
            theResult = MsgBox("You have not Saved Your Work..." & vbCrLf & vbCrLf & "Remember that you need to save your work even if all of the seats were marked with the correct Price Model when you entered." & vbCrLf & vbCrLf, MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Click 'YES' to ignore this message and 'NO' to return and save your work...")
        End If

        If theResult = System.Windows.Forms.DialogResult.Yes Then
            frmMain.Form.mnuPlan.Enabled = True
            Me.Dispose()
        Else
            TabControl1.SelectedIndex = 5
        End If
    End Sub

    ''' <summary>
    ''' Enables one quadrant button per 2700 seats of capacity and recomputes MaxSeating; index 2
    ''' enables buttons 1 to 3 and gives MaxSeating 8100.
    ''' </summary>
    Private Sub TotCap_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TotCap.SelectedIndexChanged
        QuadButn1.Enabled = False : QuadButn2.Enabled = False : QuadButn3.Enabled = False : QuadButn4.Enabled = False
        If TotCap.SelectedIndex = 3 Then
            QuadButn1.Enabled = True : QuadButn2.Enabled = True : QuadButn3.Enabled = True : QuadButn4.Enabled = True
        ElseIf TotCap.SelectedIndex = 2 Then
            QuadButn1.Enabled = True : QuadButn2.Enabled = True : QuadButn3.Enabled = True
        ElseIf TotCap.SelectedIndex = 1 Then
            QuadButn1.Enabled = True : QuadButn2.Enabled = True
        Else
            QuadButn1.Enabled = True
        End If

        MaxSeating = (TotCap.SelectedIndex + 1) * 2700
        SeatsCreatedLabels()
    End Sub

    ''' <summary>
    ''' Counts removed seats only in slots 1 to MaxSeating, so quadrants beyond the chosen capacity
    ''' never change the label; InStr returns 0 when the marker is absent, which the If treats as
    ''' False.
    ''' </summary>
    Public Sub SeatsCreatedLabels()
        'This function displays the number of seats created vs. removed
        Dim findWORD As Integer
        Dim Namenum, deletedCnt As Integer

        'Calculate how many seats were 'removed' from the seating set
        deletedCnt = 0
        For Namenum = 1 To MaxSeating
            findWORD = InStr(ctlImage(Namenum).KnownAs, "$REMOVE$")
            If findWORD Then deletedCnt += 1
        Next Namenum

        SeatsLbl.Text = "Seating For: " & MaxSeating - deletedCnt
    End Sub

    ''' <summary>
    ''' Keeps the row within the current quadrant's range and moves the row marker to match. Setting
    ''' Value inside this handler raises it again, so ignoreThis is set around each correction to
    ''' make the nested call return at once.
    ''' </summary>
    Private Sub RowScroll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RowScroll.ValueChanged
        If ignoreThis Then Exit Sub
        'Top quadrants run 36 rows
        '	... so min value for row is 1 and max value is 36
        'Bottom quadrants run from 37 to 72
        '	... so min value for row is 37 and max value is 72
        If (thisQuad = 1 Or thisQuad = 2) Then
            If RowScroll.Value = 0 Then
                ignoreThis = True
                RowScroll.Value = 1
                ignoreThis = False
            ElseIf RowScroll.Value = 37 Then
                ignoreThis = True
                RowScroll.Value = 36
                ignoreThis = False
            End If
        End If

        If (thisQuad = 3 Or thisQuad = 4) Then
            If RowScroll.Value = 36 Then
                ignoreThis = True
                RowScroll.Value = 37
                ignoreThis = False
            ElseIf RowScroll.Value = 73 Then
                ignoreThis = True
                RowScroll.Value = 72
                ignoreThis = False
                Exit Sub
            End If
        End If

        RowLbl.Text = "Row Number: " & RowScroll.Value
        'If the above passes, then reposition rowicon.top
        RowIcon.Top = mainPicture.Top + (IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) * 14)
    End Sub
    ''' <summary>
    ''' Replaces the offscreen bitmap with a blank one sized to mainPicture. On the first call
    ''' lBitmap is not yet set, so the failed Dispose is swallowed by the empty Catch. PaintSeat
    ''' draws through lGraphics, so this has to run before any painting.
    ''' </summary>
    Public Sub startPaint()
        Try
            lBitmap.Dispose()
            lBitmap = Nothing
        Catch ex As Exception
        End Try
        If lGraphics IsNot Nothing Then lGraphics.Dispose()
        lBitmap = New Bitmap(mainPicture.Width, mainPicture.Height)
        lGraphics = Graphics.FromImage(lBitmap)
    End Sub

    ''' <summary>
    ''' Chooses the seat image from the marker inside KnownAs, checking ADA, then OBS, then REMOVE,
    ''' and records the matching Tag code.
    ''' </summary>
    Public Sub paintASeat(ByVal theKnownAs As String, ByVal theIndex As Integer)
        If theKnownAs.IndexOf("$ADA$") <> -1 Then
            PaintSeat(theIndex, ADAImage)
            ctlImage(theIndex).Tag = "N3"
        ElseIf theKnownAs.IndexOf("$OBS$") <> -1 Then
            PaintSeat(theIndex, AOImage)
            ctlImage(theIndex).Tag = "N8"
        ElseIf theKnownAs.IndexOf("$REMOVE$") <> -1 Then
            PaintSeat(theIndex, RsrvdImg)
            ctlImage(theIndex).Tag = "N2"
        Else
            PaintSeat(theIndex, ASeatImg)
            ctlImage(theIndex).Tag = "N0"
        End If
    End Sub
    ''' <summary>
    ''' Copies the top-left 10 by 12 pixels of the source picture onto the bitmap at the seat's Left
    ''' and Top; nothing changes on screen until endPaint.
    ''' </summary>
    Public Sub PaintSeat(ByVal theIndex As Integer, ByVal srcImage As PictureBox)
        Dim rdest, rsrc As RectangleF

        rdest.X = ctlImage(theIndex).Left
        rdest.Y = ctlImage(theIndex).Top
        rdest.Width = 10
        rdest.Height = 12

        rsrc.X = 0
        rsrc.Y = 0
        rsrc.Width = 10
        rsrc.Height = 12

        lGraphics.DrawImage(srcImage.Image, rdest, rsrc, GraphicsUnit.Pixel)
    End Sub

    ''' <summary>
    ''' Assigning the bitmap makes mainPicture show whatever has been drawn on it since startPaint,
    ''' including later PaintSeat calls such as those in DoSeatsButn_Click.
    ''' </summary>
    Public Sub endPaint()
        mainPicture.Image = lBitmap
    End Sub

    ''' <summary>
    ''' KeyPress fires before the typed character is added to Text, so this upper-cases the text
    ''' typed so far. The caret is restored because setting Text moves it.
    ''' </summary>
    Private Sub AisleIndText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AisleIndText.KeyPress
        Dim caretPos As Integer = AisleIndText.SelectionStart
        AisleIndText.Text = AisleIndText.Text.ToUpper
        AisleIndText.SelectionStart = caretPos
    End Sub

    ''' <summary>
    ''' One handler serves all four buttons. The quadrant number is the last character of the
    ''' button's name, so QuadButn3 selects quadrant 3 and starts the scroller at row 37.
    ''' </summary>
    Private Sub QuadButn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuadButn1.Click, QuadButn2.Click, QuadButn3.Click, QuadButn4.Click
        Dim thebutt As New Button, theval As Integer
        thebutt = CType(sender, Button)
        theval = CInt(thebutt.Name.Substring(thebutt.Name.Length - 1))
        QLbl.Text = theval
        thisQuad = theval
        If (thisQuad = 1 Or thisQuad = 2) Then
            ' ignoreThis keeps the scroller handler from running while the start row is set, so
            ' the label and marker are updated here instead.
            ignoreThis = True
            RowScroll.Value = 1
            ignoreThis = False
        Else
            ignoreThis = True
            RowScroll.Value = 37
            ignoreThis = False
        End If

        RowLbl.Text = "Row Number: " & RowScroll.Value
        RowIcon.Top = mainPicture.Top + (IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) * 14)
        loadseats()
    End Sub

    ''' <summary>
    ''' Loads or repaints the seats, then opens the editing tabs and the live-view button.
    ''' </summary>
    Private Sub RefreshViewButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshViewButn.Click
        loadseats()
        TabControl1.Enabled = True
        ViewLiveButn.Enabled = True
    End Sub
    ''' <summary>
    ''' Draws the current quadrant. Once seatsLoaded is set, it only recolors slots already in
    ''' ctlImage; otherwise it fills all 10,800 slots, from the selected stored plan or as a blank
    ''' plan, and resets the view to quadrant 1.
    ''' </summary>
    Private Sub loadseats()
        Dim Namenum, i, j, theval, rowsgo, RC_Col, thisRow, quadBase, sideVal As Integer
        Dim theDS As DataSet
        ' For each zero-based quadrant, catSeat holds the offset of the next free slot, so stored
        ' rows fill their quadrant's slots in the order they are read.
        Dim catSeat(4) As Integer

        theval = 0
        Cursor = Cursors.WaitCursor
        startPaint()

        If seatsLoaded Then
            ' Quadrant 3 gives quadBase 5401, and slots 5401 to 8100 are repainted.
            quadBase = ((thisQuad - 1) * 36 * 75) + 1
            For Namenum = quadBase To quadBase + 2700 - 1
                If ctlImage(Namenum).KnownAs.IndexOf("$REMOVE$") <> -1 Then
                    ctlImage(Namenum).Tag = "N2"
                    PaintSeat(Namenum, RsrvdImg)
                ElseIf ctlImage(Namenum).KnownAs.IndexOf("$ADA$") <> -1 Then
                    ctlImage(Namenum).Tag = "N3"
                    PaintSeat(Namenum, ADAImage)
                ElseIf ctlImage(Namenum).KnownAs.IndexOf("$OBS$") <> -1 Then
                    ctlImage(Namenum).Tag = "N8"
                    PaintSeat(Namenum, AOImage)
                Else
                    ctlImage(Namenum).Tag = "N0"
                    ' The open tab selects the highlight: tab 2 marks seats that have a section,
                    ' tab 3 marks seats whose KnownAs lacks the leading R and the S at the fifth
                    ' character of the generated codes, and tab 4 marks seats that have a price
                    ' model.
                    If TabControl1.SelectedIndex = 2 Then
                        If ctlImage(Namenum).SectionID = 0 Then
                            PaintSeat(Namenum, ASeatImg)
                        Else
                            PaintSeat(Namenum, Step3Img)
                        End If
                    ElseIf TabControl1.SelectedIndex = 3 Then
                        ' A KnownAs shorter than five characters makes Substring throw, and such a
                        ' seat is highlighted the same way.
                        Try
                            If ctlImage(Namenum).KnownAs.Substring(0, 1) = "R" _
                                    AndAlso ctlImage(Namenum).KnownAs.Substring(4, 1) = "S" Then
                                PaintSeat(Namenum, ASeatImg)
                            Else
                                PaintSeat(Namenum, Step4Img)
                            End If
                        Catch exp As Exception
                            PaintSeat(Namenum, Step4Img)
                        End Try
                    ElseIf TabControl1.SelectedIndex = 4 Then
                        If ctlImage(Namenum).PRModel <> 0 Then
                            PaintSeat(Namenum, Step5Img)
                        Else
                            PaintSeat(Namenum, ASeatImg)
                        End If
                    Else
                        PaintSeat(Namenum, ASeatImg)
                    End If
                End If
            Next Namenum

            Cursor = Cursors.Default
            endPaint()
            ' This branch ends here without resetting the row, quadrant or capacity.
            Exit Sub
        End If

        'Step 1 - Pre Fill the Image Grid
        For Namenum = 0 To 3
            catSeat(Namenum) = 1
        Next Namenum

        If whichKindofPlan = 1 Then
            'Step 2 - Build the proper image grid from the database
            If SeatPlanList.SelectedIndex = -1 Then
                MsgBox("Please select a seating plan to edit from the dropdown list.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Select a plan")
                SeatPlanList.Focus()
                Cursor = Cursors.Default
                Exit Sub
            End If


            ' Only the text before any pipe is used as the plan name, and a closing bracket is
            ' doubled so the name stays inside the bracketed table name.
            Dim planParts() As String = SeatPlanList.Text.Split("|")
            planParts(0) = planParts(0).Trim
            theDS = New DataSet
            theDS = theDBClass.getMT_ProjectTbl("SELECT * FROM [SEAT_PLAN_" & planParts(0).Replace("]", "]]") & "] ORDER BY [Seats]")

            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the SEAT_PLAN: " & theDBClass.DBErrorString, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Sorry")
                Cursor = Cursors.Default
                Exit Sub
            ElseIf Not theDS Is Nothing Then
                If theDS.Tables(0).Rows.Count <> 0 Then
                    For thisRow = 0 To theDS.Tables(0).Rows.Count - 1
                        thisQuad = 0
                        theval = 0

                        ' The row number is the three digits after the first character of Seats.
                        ' Rows 1–36, 37–72, 73–108 and 109 upward map to zero-based quadrants 0 to
                        ' 3, and theval keeps that index for the capacity choice made after the
                        ' loop.
                        If Val(theDS.Tables(0).Rows(thisRow).Item("Seats").ToString.Substring(1, 3)) >= 109 Then
                            theval = 3
                            thisQuad = 3
                        ElseIf Val(theDS.Tables(0).Rows(thisRow).Item("Seats").ToString.Substring(1, 3)) >= 73 Then
                            theval = 2
                            thisQuad = 2
                        ElseIf Val(theDS.Tables(0).Rows(thisRow).Item("Seats").ToString.Substring(1, 3)) >= 37 Then
                            theval = 1
                            thisQuad = 1
                        End If

                        ' The slot is the quadrant base plus the running counter, not the seat's
                        ' own row and column, so placement follows read order; the first row read
                        ' for quadrant index 1 goes to slot 2701.
                        Namenum = (thisQuad * 36 * 75) + catSeat(thisQuad)

                        ' Row and column are folded back into one 36 by 75 grid: Seats R040C080
                        ' gives row 40 Mod 36 = 4 and column 80 Mod 75 = 5, so Left 70 and Top 56,
                        ' the same place as row 4, seat 5 of the first quadrant.
                        RC_Col = CInt(Val(theDS.Tables(0).Rows(thisRow).Item("Seats").ToString.Substring(5)) Mod 75)

                        ' A column of 75 or 150 gives 0, which is moved back to the last column;
                        ' rows are handled the same way below.
                        If RC_Col = 0 Then RC_Col = 75

                        'This is the 'Y' axis where the top row = 1
                        rowsgo = CInt(Val(theDS.Tables(0).Rows(thisRow).Item("Seats").ToString.Substring(1, 3)) Mod 36)

                        If rowsgo = 0 Then rowsgo = 36

                        ctlImage(Namenum).Left = 10 + RC_Col * 12
                        ctlImage(Namenum).Top = rowsgo * 14

                        ' Only top-left quadrant seats are painted while loading, because the view
                        ' is reset to quadrant 1 afterward; the other quadrants are painted when
                        ' their button calls loadseats again.
                        If Val(theDS.Tables(0).Rows(thisRow).Item("Seats").ToString.Substring(1, 3)) < 37 And Val(theDS.Tables(0).Rows(thisRow).Item("seats").ToString.Substring(5)) < 76 Then
                            'then populate ctlimage() array to paint the top left quadrant
                            If theDS.Tables(0).Rows(thisRow).Item("KnownAs").ToString.IndexOf("$REMOVE$") <> -1 Then
                                ctlImage(Namenum).Tag = "N2"
                                PaintSeat(Namenum, RsrvdImg)
                                ctlImage(Namenum).PRModel = 0
                            ElseIf theDS.Tables(0).Rows(thisRow).Item("KnownAs").ToString.IndexOf("$ADA$") <> -1 Then
                                ctlImage(Namenum).Tag = "N3"
                                PaintSeat(Namenum, ADAImage)
                                ctlImage(Namenum).PRModel = 0
                            ElseIf theDS.Tables(0).Rows(thisRow).Item("KnownAs").ToString.IndexOf("$OBS$") <> -1 Then
                                ctlImage(Namenum).Tag = "N8"
                                PaintSeat(Namenum, AOImage)
                                ctlImage(Namenum).PRModel = 0
                            Else
                                ctlImage(Namenum).Tag = "N0"
                                PaintSeat(Namenum, ASeatImg)
                                ctlImage(Namenum).PRModel = theDS.Tables(0).Rows(thisRow).Item("PriceModel")
                            End If
                        Else
                            If theDS.Tables(0).Rows(thisRow).Item("KnownAs").ToString.IndexOf("$REMOVE$") <> -1 Then
                                ctlImage(Namenum).Tag = "N2"
                                ctlImage(Namenum).PRModel = 0
                            ElseIf theDS.Tables(0).Rows(thisRow).Item("KnownAs").ToString.IndexOf("$ADA$") <> -1 Then
                                ctlImage(Namenum).Tag = "N3"
                                ctlImage(Namenum).PRModel = 0
                            ElseIf theDS.Tables(0).Rows(thisRow).Item("KnownAs").ToString.IndexOf("$OBS$") <> -1 Then
                                ctlImage(Namenum).Tag = "N8"
                                ctlImage(Namenum).PRModel = 0
                            Else
                                ctlImage(Namenum).Tag = "N0"
                                ctlImage(Namenum).PRModel = theDS.Tables(0).Rows(thisRow).Item("PriceModel")
                            End If
                        End If

                        ' The stored codes replace the defaults, so later marker checks and
                        ' repaints read the plan's own values.
                        ctlImage(Namenum).KnownAs = theDS.Tables(0).Rows(thisRow).Item("KnownAs")
                        ctlImage(Namenum).PRModel = theDS.Tables(0).Rows(thisRow).Item("AisleIndicator")
                        ctlImage(Namenum).SectionID = theDS.Tables(0).Rows(thisRow).Item("SectionID")
                        ctlImage(Namenum).RC = theDS.Tables(0).Rows(thisRow).Item("Seats")
                        catSeat(thisQuad) += 1
                    Next
                    ' The count is set one past the last slot because both branches are reduced by
                    ' one below, leaving 10800.
                    ctlImageCount = 10801
                End If
            End If
        Else
            'This adds the seating to the 'array' to display it...
            Namenum = 1
            For j = 0 To 3
                For i = 1 To 36
                    rowsgo = 0 + i * 14
                    For RC_Col = 1 To 75
                        'ALL SEATS CREATED BEGIN WITH THE 'GENERIC'
                        'NON-RESERVED, NO-ADA SEAT UNLESS CHANGED LATER...
                        ctlImage(Namenum).Tag = "N0"

                        ctlImage(Namenum).Left = 10 + RC_Col * 12

                        ctlImage(Namenum).Top = rowsgo

                        PaintSeat(Namenum, ASeatImg)

                        ' Unlike the codes set on load, KnownAs here takes its row from j * 36 +
                        ' i, so slot 2701 becomes R037S076, matching its RC of R037C076.
                        ctlImage(Namenum).KnownAs = "R" & Format(j * 36 + i, "000")
                        sideVal = IIf(j = 1 Or j = 3, 1, 0)
                        ctlImage(Namenum).KnownAs = ctlImage(Namenum).KnownAs & "S" & Format(sideVal * 75 + RC_Col, "000")
                        ctlImage(Namenum).SectionID = 0
                        ctlImage(Namenum).CustomerID = 0
                        ctlImage(Namenum).PRModel = 0
                        ctlImage(Namenum).RC = "R" & Format(j * 36 + i, "000")
                        sideVal = IIf(j = 1 Or j = 3, 1, 0)
                        ctlImage(Namenum).RC = ctlImage(Namenum).RC & "C" & Format(sideVal * 75 + RC_Col, "000")


                        Namenum += 1
                        ' After the last seat this is 10801, which is reduced to 10800 below.
                        ctlImageCount = Namenum
                    Next
                Next
            Next
        End If

        endPaint()

        ' For a stored plan, theval is the quadrant of the last row read, and rows arrive ordered
        ' by Seats, so capacity follows the highest quadrant used; a blank plan gets 2700.
        TotCap.SelectedIndex = theval

        ImgMagnify.Left = ctlImage(1).Left
        ImgMagnify.Top = ctlImage(1).Top
        ImgMagnify.Tag = ctlImage(1).Tag
        whichSeat = 1
        ' thisQuad was reused as a zero-based index while rows were read, so it is reset to 1 to
        ' match the scroller and quadrant buttons.
        thisQuad = 1

        ctlImageCount -= 1
        SeatsCreatedLabels()

        ' When the value changes, this raises RowScroll_ValueChanged, because ignoreThis is not
        ' set.
        RowScroll.Value = IIf(thisQuad = 3 Or thisQuad = 4, 37, 1)
        RowLbl.Text = "Row Number: " & RowScroll.Value

        RowIcon.Top = mainPicture.Top + 14
        ListBox1.Items.Clear()

        ' In Visual Basic, -1 is True, so the next call takes the repaint branch.
        seatsLoaded = -1
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Keeps a centered run of NumbText seats in the selected row and marks the rest with $REMOVE$.
    ''' A count of 0 removes the whole row, and a row whose first seat is removed is renumbered
    ''' first so that it can be refilled.
    ''' </summary>
    Private Sub DoSeatsButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoSeatsButn.Click
        Dim fromSeat, thisSeat, theSeat As Integer
        Dim workingQuad, firstSP, lastSP As Integer
        Dim sectionSeatsWas, sectionSeatsWill As Integer
        Dim i As Integer

        ' ctlImageCount stays 0 until loadseats has filled the grid.
        If ctlImageCount = 0 Then Exit Sub

        'Now, set the seats...
        workingQuad = (thisQuad - 1) * 2700 + 1
        ' workingQuad is the first slot of the selected row: quadrant 2, row 5 gives 2701 + 4 * 75
        ' = 3001.
        workingQuad += (IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) - 1) * 75

        thisSeat = workingQuad

        ' This is the zero-based quadrant of the slot, used to stop the scan at a quadrant
        ' boundary.
        Select Case thisSeat
            Case Is > 8100 : sectionSeatsWas = 3
            Case Is > 5400 : sectionSeatsWas = 2
            Case Is > 2700 : sectionSeatsWas = 1
            Case Else : sectionSeatsWas = 0
        End Select

        sectionSeatsWill = sectionSeatsWas

        ' Walks forward while slots share the first slot's Top and stay in its quadrant, which
        ' counts the items in this row (75 on a full grid); the scan also stops just past the last
        ' loaded slot.
        Do While ctlImage(workingQuad).Top = ctlImage(thisSeat).Top And sectionSeatsWas = sectionSeatsWill
            thisSeat = thisSeat + 1

            Select Case thisSeat
                Case Is > 8100 : sectionSeatsWill = 3
                Case Is > 5400 : sectionSeatsWill = 2
                Case Is > 2700 : sectionSeatsWill = 1
                Case Else : sectionSeatsWill = 0
            End Select

            If thisSeat = ctlImageCount + 1 Then Exit Do
        Loop

        ' thisSeat becomes the row length and fromSeat the offset of its last slot, 75 and 74 for
        ' a full row.
        thisSeat = thisSeat - workingQuad
        fromSeat = thisSeat - 1

        If Val(NumbText.Text) > thisSeat Then
            MsgBox("You have asked to create more seats than there are items in this row.", MsgBoxStyle.OkOnly, "Please re-enter")
            NumbText.Focus()
            Exit Sub
        End If

        WorkWasSaved = False

        If ctlImage(workingQuad).KnownAs = "$REMOVE$" Then
            i = 1
            ' Zero-based quadrants 1 and 3 are the right-hand side, so seats count from 76; row 5
            ' of quadrant 2 is renumbered R005S076 onward.
            sectionSeatsWas = IIf(sectionSeatsWas = 1 Or sectionSeatsWas = 3, 1, 0)
            For theSeat = workingQuad To workingQuad + fromSeat
                ctlImage(theSeat).Tag = "N0"
                ctlImage(theSeat).KnownAs = "R" & Format(RowScroll.Value, "000")
                ctlImage(theSeat).KnownAs = ctlImage(theSeat).KnownAs & "S" & Format(sectionSeatsWas * 75 + i, "000")
                PaintSeat(theSeat, ASeatImg)
                i += 1
            Next
        End If

        ' A count of 0 removes the whole row. After the renumbering above, the first KnownAs no
        ' longer equals the marker, so in practice only the 0 case enters this loop.
        If Val(NumbText.Text) = 0 OrElse ctlImage(workingQuad).KnownAs = "$REMOVE$" Then
            For theSeat = workingQuad To workingQuad + fromSeat
                ctlImage(theSeat).Tag = "N2"
                ctlImage(theSeat).KnownAs = "$REMOVE$"
                PaintSeat(theSeat, RsrvdImg)
            Next
        End If

        If Val(NumbText.Text) <> 0 Then
            ' Centers the run on the row's midpoint: for 75 items and 10 seats, firstSP is 37 − 5
            ' + 1 = 33 and lastSP is 42, keeping 10 positions; for 11 seats firstSP drops to 32,
            ' keeping 11.
            firstSP = thisSeat \ 2
            lastSP = firstSP + CLng(Val(NumbText.Text)) \ 2
            firstSP = firstSP - CLng(Val(NumbText.Text)) \ 2
            firstSP = firstSP + 1
            firstSP = firstSP - (1 * (NumbText.Text Mod 2))

            i = 0
            For theSeat = workingQuad To workingQuad + fromSeat
                ' Seats inside the run keep their current codes, and those outside get the marker
                ' and the removed image.
                If i < firstSP Or i > lastSP Then
                    ctlImage(theSeat).Tag = "N2"
                    ctlImage(theSeat).KnownAs = "$REMOVE$"
                    PaintSeat(theSeat, RsrvdImg)
                End If
                i += 1

                If theSeat = ctlImageCount + 1 Then Exit For
                ' Customer and section assignments are cleared for each seat of the row that is
                ' walked.
                ctlImage(theSeat).CustomerID = 0
                ctlImage(theSeat).SectionID = 0
            Next theSeat
        End If

        'this should only run if the next row would be... NOT PASSING THE BOTTOM LINE!
        RowScroll.Value += IIf(RowScroll.Value < RowScroll.Maximum, 1, 0)
        ' The scroller has already moved to the next row, unless it was at its maximum, and that
        ' move raises RowScroll_ValueChanged to shift the row marker; endPaint then shows the
        ' seats painted above onto the existing bitmap.
        WorkWasSaved = False
        endPaint()
        SeatsCreatedLabels()
    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
