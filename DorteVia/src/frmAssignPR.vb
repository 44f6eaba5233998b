' Lets the user assign price models to the seats of a show's or package's seating chart, then
' writes them to the project database. Load fills the show or package list and the section list.
' Picking an entry runs getTheSeats, which fills the shared ctlImage array with one entry per seat
' and its grid position, and then builds PrModelList lines whose letter maps to a price model
' number. Seats are shown one quadrant of 36 rows at a time, drawn into an off-screen bitmap
' between startPaint and endPaint. The mouse, magnifier clicks, row scroller and section button
' mark seats, keeping their indexes in ListBox1 and a Y/N flag in each seat's Tag. The assign
' buttons copy the chosen model into PrModel, SaveWorkButn_Click and GoButn_Click send UPDATE
' statements, SAVEDYourWork tracks unsaved changes, and ignoreThis suppresses handlers while code
' sets list or scroller values.
Imports System.Data.OleDb
Public Class frmAssignPR
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index into ctlImage of the seat under the magnifier; set by mouse move, getTheSeats and the
    ''' shift-click range code, and read by the click handlers.
    ''' </summary>
    Dim whichSeat As Integer
    Dim TypeOfSale As Integer
    ''' <summary>
    ''' Set on each magnifier mouse-down when Shift is held or the right button is used;
    ''' ImgMagnify_Click then selects a rectangle of seats instead of toggling one.
    ''' </summary>
    Dim ShiftIsDown As Boolean
    ''' <summary>
    ''' Category names for slots 1 to 9 (slot 0 is unused), loaded per show and used to build the
    ''' price model lines; an empty name leaves its 24-character column blank.
    ''' </summary>
    Dim CatNameText(9) As String
    ''' <summary>
    ''' Index of the last show accepted, put back when the user cancels a switch away from unsaved
    ''' work.
    ''' </summary>
    Dim lastIndex As Integer
    ''' <summary>
    ''' While True, the list and scroller handlers return at once, so code can set SelectedIndex or
    ''' RowScroll.Value without running them; each setter turns it off again afterwards.
    ''' </summary>
    Dim ignoreThis As Boolean
    ''' <summary>
    ''' Becomes False when assignments are made or a show is loaded, and True after a save or a
    ''' copy; checked before leaving the form or switching shows.
    ''' </summary>
    Dim SAVEDYourWork As Boolean
    ''' <summary>
    ''' Quadrant on screen, 1 to 4: rows 1-36, 37-72, 73-108 and 109 upward, all drawn into the same
    ''' 36-row grid.
    ''' </summary>
    Dim thisQuad As Integer
    ''' <summary>
    ''' Scroller value after the last move, compared with the new value to tell whether the user
    ''' moved down or up.
    ''' </summary>
    Dim lastRowScroll As Integer
    Dim theLeft, theTop As Double

    ''' <summary>
    ''' Legend and paint images indexed by price model number: slot 0 is PBL, and slots 1 to 9 come
    ''' from A1.bmp to A9.bmp.
    ''' </summary>
    Dim PrLegendImg() As PictureBox
    ''' <summary>
    ''' Back buffer: seats are drawn into lBitmap through lGraphics and only appear once endPaint
    ''' assigns it to mainPicture.
    ''' </summary>
    Dim lBitmap As Bitmap
    Dim lGraphics As Graphics

    ''' <summary>
    ''' Set to the open instance on load so other forms can reach its controls.
    ''' </summary>
    Public Shared form As frmAssignPR

    ''' <summary>
    ''' Builds the legend images, then fills ShowNamesList and AssignByShowList with shows or
    ''' packages according to PKG_or_NO, and SectionList with theater sections. Each list item is
    ''' display text padded with 100 spaces, a "|", then the record ID; later code splits on "|" and
    ''' trims the first part to get the stem used in table names.
    ''' </summary>
    Private Sub frmAssignPR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form = Me
        ReDim PrLegendImg(0)
        PrLegendImg(0) = PBL
        ' The legend keeps PBL in slot 0 and adds nine boxes laid 16 pixels apart, starting at
        ' PBL's position; for example, slot 3 sits 32 pixels right of PBL.
        ReDim Preserve PrLegendImg(9)

        For theIndex As Integer = 1 To 9
            PrLegendImg(theIndex) = New PictureBox
            ' Image.FromFile throws if an A<n>.bmp file is missing from the startup folder, and
            ' the exception leaves this handler.
            PrLegendImg(theIndex).Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "A" & theIndex & ".bmp"))
            PrLegendImg(theIndex).Size = PBL.Size
            PrLegendImg(theIndex).Top = PBL.Top
            PrLegendImg(theIndex).Left = PBL.Left + ((theIndex - 1) * 16)
            PrLegendImg(theIndex).Visible = True
            GroupBox5.Controls.Add(PrLegendImg(theIndex))
        Next
        ShowNamesList.Items.Clear()
        ' Starts as saved, so leaving before any show is chosen asks nothing.
        SAVEDYourWork = True
        thisQuad = 1
        ignoreThis = False

        formLbl.Text = "PACKAGES"
        Dim rsLocal As New DataSet

        ' The text set in formLbl here is what the rest of the form tests to choose between the
        ' SC_ tables of shows and the PSC_ tables of packages.
        If PKG_or_NO = False Then
            formLbl.Text = "NON-PACKAGE"

            ' A non-empty DBErrorString after a read means it failed; each read in this form shows
            ' the message and stops the handler.
            rsLocal = theDBClass.getDataset(1, "theShows", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the THE_SHOWs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Exit Sub
            End If

            If Not (rsLocal Is Nothing) Then
                If rsLocal.Tables(0).Rows.Count <> 0 Then
                    Dim theShowText As String, theShowIndex As String
                    For theIndex As Integer = 0 To rsLocal.Tables(0).Rows.Count - 1
                        theShowText = CStr(rsLocal.Tables(0).Rows(theIndex).Item("TheShows"))
                        ' The stored show value ends in an underscore suffix, which is cut off for
                        ' display; for example, "Gala_0" is listed as "Gala". The save and copy
                        ' code later rewrite that suffix to "_1".
                        theShowText = theShowText.Substring(0, theShowText.LastIndexOf("_"))
                        theShowIndex = CStr(rsLocal.Tables(0).Rows(theIndex).Item("TheShows"))
                        theShowText = theShowText & Space(100) & "|" & rsLocal.Tables(0).Rows(theIndex).Item("showID")
                        ShowNamesList.Items.Add(theShowText)
                        AssignByShowList.Items.Add(theShowText)
                    Next
                    rsLocal.Clear()
                    rsLocal.Dispose()
                End If
            End If

            ' With no entries the group box is disabled, and the rest of setup, the section list
            ' included, is skipped.
            If ShowNamesList.Items.Count = 0 Then
                MsgBox("There are NO SHOWS entered into this project yet....", MsgBoxStyle.Information, "Enter Shows First!")
                GroupBox1.Enabled = False
                Exit Sub
            End If
        Else
            rsLocal = theDBClass.getDataset(1, "PackageNames", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the THE_PACKAGENames: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Exit Sub
            End If

            If Not (rsLocal Is Nothing) Then
                If rsLocal.Tables(0).Rows.Count <> 0 Then
                    For theIndex As Integer = 0 To rsLocal.Tables(0).Rows.Count - 1

                        ShowNamesList.Items.Add(rsLocal.Tables(0).Rows(theIndex).Item("PackageName") & Space(100) & "|" & rsLocal.Tables(0).Rows(theIndex).Item("PackageID"))
                        AssignByShowList.Items.Add(rsLocal.Tables(0).Rows(theIndex).Item("PackageName") & Space(100) & "|" & rsLocal.Tables(0).Rows(theIndex).Item("PackageID"))

                    Next
                    rsLocal.Clear()
                    rsLocal.Dispose()
                End If

            End If

            If ShowNamesList.Items.Count = 0 Then
                MsgBox("There are NO PACKAGES entered into this project yet....", MsgBoxStyle.Information, "Enter Packages First!")
                GroupBox1.Enabled = False
                Exit Sub
            End If
        End If

        ' Nothing is selected at start, so no seats load until an entry is picked.
        ShowNamesList.SelectedIndex = -1
        ShowNamesList.Enabled = False
        ' The user can change the selection only when cameFromMenu is True.
        If cameFromMenu = True Then ShowNamesList.Enabled = True

        AssignByShowList.SelectedIndex = -1

        SectionList.Items.Clear()
        rsLocal = theDBClass.getDataset(1, "TheaterSections", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_THEATER_SECTIONs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If Not (rsLocal Is Nothing) Then
            If rsLocal.Tables(0).Rows.Count <> 0 Then
                For theIndex As Integer = 0 To rsLocal.Tables(0).Rows.Count - 1
                    ' Section items use the same "text|ID" layout; MouseMove and
                    ' HilightSectionButn_Click split them to match a seat's SectionID.
                    SectionList.Items.Add(rsLocal.Tables(0).Rows(theIndex).Item("SectionDesc") & Space(100) & "|" & rsLocal.Tables(0).Rows(theIndex).Item("SectionID"))
                Next
            End If
        End If

        SectionList.SelectedIndex = -1

        RowIcon.Left = 10
        RowIcon.Top = mainPicture.Top
        ' Parenting the magnifier to mainPicture puts its Left and Top in the picture's
        ' coordinates, the same ones stored in each seat's Left and Top.
        ImgMagnify.Parent = mainPicture
    End Sub

    ''' <summary>
    ''' Asks for confirmation if work is unsaved. On Yes it hands control back to frmShows (the
    ''' non-package flow not opened from the menu) or re-enables the plan menu, then disposes this
    ''' form; on No it opens tab 4, the same tab shown when a show switch is cancelled.
    ''' </summary>
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Dim hitMsgBox As MsgBoxResult = MsgBoxResult.Yes
        If SAVEDYourWork = False Then
            hitMsgBox = MsgBox("You have not Saved Your Work..." & vbCrLf & vbCrLf & "Remember that you need to save your work even if all of the seats were marked with the correct Price Model when you entered." & vbCrLf & vbCrLf & "Click 'YES' to ignore this message and 'NO' to return and save your work...", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Save Your Work?")
        End If

        If hitMsgBox = MsgBoxResult.Yes Then
            If cameFromMenu = False And PKG_or_NO = False Then
                MsgBox("You may now proceed to add Performances", MsgBoxStyle.Information, "Pricing is Complete")

                frmShows.form.AddFrame.Visible = False
                frmShows.form.Frame2.Visible = True
                frmShows.form.NewShowFrame.Visible = False
                Dim showArray() As String = Split(frmShows.form.ShowList.Text, "|")
                ' Rebuilds the selected frmShows item with its middle "|" field set to "1",
                ' keeping the first and third fields.
                frmShows.form.ShowList.Items(frmShows.form.ShowList.SelectedIndex) = showArray(0) & "|" & "1" & "|" & showArray(2)


            Else
                frmMain.Form.mnuPlan.Enabled = True
            End If
            Me.Dispose()
        Else
            TabControl1.SelectedIndex = 4
        End If
    End Sub

    ''' <summary>
    ''' Moves the magnifier to the seat under the pointer in the current quadrant and shows its
    ''' name, section and price model. The pointer is snapped to the seat grid: columns are 12
    ''' pixels wide from x = 10, rows 14 pixels tall.
    ''' </summary>
    Private Sub mainPicture_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mainPicture.MouseMove
        If ctlImage(1).RC Is Nothing Then Exit Sub
        ' Points within 22 pixels of the left edge or 14 of the top are ignored.
        If e.X - 22 < 0 Or e.Y - 14 < 0 Then Exit Sub
        ' Snap example: e.X = 75 gives 75 \ 12 = 6, then 6 * 12 - 2 = 70, the Left of seat column
        ' 5 (10 + 5 * 12); e.Y = 60 gives 4 * 14 = 56, the Top of grid row 4.
        Dim X As Integer = CInt(e.X \ 12)
        X = CInt(X * 12 - 2)
        Dim Y As Integer = CInt(e.Y \ 14)
        Y = CInt(Y * 14)

        Dim theIndex As Integer
        ' Finds the first seat of the current quadrant. Seats sit in the order the seat query
        ' returned them, so a quadrant's rows are contiguous; quadrant 1 starts at index 1.
        For theIndex = 1 To UBound(ctlImage)
            'Loop Until the Right Row appears....
            If CDbl(Val(ctlImage(theIndex).RC.Substring(1, 3))) >= 109 And thisQuad = 4 Then Exit For
            If CDbl(Val(ctlImage(theIndex).RC.Substring(1, 3))) >= 73 And thisQuad = 3 Then Exit For
            If CDbl(Val(ctlImage(theIndex).RC.Substring(1, 3))) >= 37 And thisQuad = 2 Then Exit For
            If thisQuad = 1 Then
                theIndex = 1
                Exit For
            End If
        Next
        Dim IDX As Integer = theIndex
        Dim THIS_QUAD As Integer = thisQuad

        ' Walks forward until a seat sits exactly at the snapped point, the end marker (empty RC)
        ' is reached, or the seats move into another quadrant; in the last two cases the handler
        ' returns with nothing changed.
        Do While THIS_QUAD = thisQuad

            If ctlImage(IDX).RC = "" Then Exit Do

            If ctlImage(IDX).Left = X And ctlImage(IDX).Top = Y Then Exit Do

            If CDbl(Val(ctlImage(IDX).RC.Substring(1, 3))) >= 109 Then
                THIS_QUAD = 4
            ElseIf CDbl(Val(ctlImage(IDX).RC.Substring(1, 3))) >= 73 Then
                THIS_QUAD = 3
            ElseIf CDbl(Val(ctlImage(IDX).RC.Substring(1, 3))) >= 37 Then
                THIS_QUAD = 2
            Else
                THIS_QUAD = 1
            End If

            IDX += 1
            If IDX > (150 * 72) Then Exit Sub
        Loop
        If THIS_QUAD <> thisQuad Then Exit Sub
        If ctlImage(IDX).RC = "" Then Exit Sub

        ImgMagnify.Left = ctlImage(IDX).Left - 1
        ImgMagnify.Top = ctlImage(IDX).Top - 1


        SelectedSeatLbl.Text = ""
        SectionLbl.Text = ""
        ' For ADA and OBS seats the first five characters of KnownAs, the length of the marker,
        ' are dropped before display.
        If ctlImage(IDX).KnownAs.IndexOf("$ADA$") <> -1 Or ctlImage(IDX).KnownAs.IndexOf("$OBS$") <> -1 Then
            SelectedSeatLbl.Text = ctlImage(IDX).KnownAs.Substring(5)
        Else
            SelectedSeatLbl.Text = ctlImage(IDX).KnownAs
        End If

        ' X and Y are reused here: X holds the seat's section ID and Y walks SectionList.
        X = CInt(ctlImage(IDX).SectionID)
        For Y = 0 To SectionList.Items.Count - 1
            Dim sectArray() As String = Split(SectionList.Items(Y).ToString, "|")
            If CInt(sectArray(1)) = X Then
                SectionLbl.Text = sectArray(0).Trim
                Exit For
            End If
        Next

        PrModelLbl.Text = ""
        Y = ctlImage(IDX).PrModel
        For X = 0 To PrModelList.Items.Count - 1
            ' Each price model line starts with "#" and a letter, so "A" gives 65 - 65 + 1 = 1 and
            ' "C" gives 3; the line whose letter maps to the seat's PrModel is shown.
            If Y = Asc(PrModelList.Items(X).ToString.Substring(1, 1)) - 65 + 1 Then
                PrModelLbl.Text = CStr(PrModelList.Items(X))
                Exit For
            End If
        Next

        ' Copying the seat's Tag to the magnifier lets ImgMagnify_Click decide from its first
        ' letter whether the click selects or clears the seat.
        ImgMagnify.Tag = ctlImage(IDX).Tag
        whichSeat = IDX
    End Sub

    ''' <summary>
    ''' Redraws the current quadrant by reusing QuadButn1_Click, which reads the quadrant from the
    ''' last character of the sender's Name.
    ''' </summary>
    Private Sub RefreshViewButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshViewButn.Click
        If ShowNamesList.SelectedIndex = -1 Then Exit Sub
        Dim senderButn As New Button
        ' The cast returns the clicked button itself, so the next line renames the refresh button,
        ' for example to "QuadButn3" while quadrant 3 is shown.
        senderButn = CType(sender, Button)
        senderButn.Name = "QuadButn" & thisQuad
        sender = senderButn
        QuadButn1_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Switches to the quadrant named by the clicked button's last character and repaints it. The
    ''' scroller runs 1-36 in quadrants 1 and 2 and 37-72 in 3 and 4, where subtracting 36 gives the
    ''' grid row.
    ''' </summary>
    Private Sub QuadButn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuadButn1.Click, QuadButn2.Click, QuadButn3.Click, QuadButn4.Click
        Dim senderButn As New Button
        senderButn = CType(sender, Button)
        Dim SENDER_NAME As Integer = CInt(senderButn.Name.Substring(senderButn.Name.Length - 1))
        QLbl.Text = CStr(SENDER_NAME)
        thisQuad = SENDER_NAME

        ' The scroller range and value are reset with handlers suppressed, so
        ' RowScroll_ValueChanged does not move the magnifier meanwhile.
        ignoreThis = True
        If thisQuad = 3 Or thisQuad = 4 Then
            RowScroll.Maximum = 72
            RowScroll.Value = 36
        Else
            ' In quadrants 1 and 2 the maximum is only lowered, so a chart with fewer than 36 rows
            ' keeps the smaller maximum set by getTheSeats.
            If RowScroll.Maximum > 36 Then RowScroll.Maximum = 36
            RowScroll.Value = 1
        End If
        RowLbl.Text = "Row Number: " & CStr(RowScroll.Value)
        RowIcon.Top = mainPicture.Top + 14
        ignoreThis = False

        ' Recorded so the first scroller move is compared with the quadrant's starting value.
        lastRowScroll = RowScroll.Value

        ' RC is Nothing until getTheSeats has filled the array, so nothing is drawn before a show
        ' is chosen.
        If ctlImage(1).RC Is Nothing Then Exit Sub

        ' A fresh bitmap is started, so only this quadrant's seats show after endPaint.
        startPaint()
        Dim X As Integer
        For X = 1 To UBound(ctlImage)
            'Loop Until the Right Row appears....
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 109 And thisQuad = 4 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 73 And thisQuad = 3 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 37 And thisQuad = 2 Then Exit For
            If thisQuad = 1 Then
                X = 1
                Exit For
            End If
        Next

        Dim Y As Integer = X
        ImgMagnify.Left = ctlImage(Y).Left - 1
        theLeft = ctlImage(Y).Left
        ImgMagnify.Top = ctlImage(Y).Top - 1
        theTop = ctlImage(Y).Top


        Dim THIS_QUAD As Integer = thisQuad
        Do While THIS_QUAD = thisQuad
            ' paintASeat also resets the seat's Tag to unselected, so Y marks on seats of this
            ' quadrant are cleared from the picture and the Tag alike.
            paintASeat(ctlImage(Y).KnownAs, Y)
            Y += 1
            ' Stops at the end marker or when the next seat's row falls in another quadrant;
            ' THIS_QUAD is worked out after the increment, so a seat of the next quadrant is never
            ' drawn.
            If Y > (150 * 72) Then Exit Do
            If ctlImage(Y).RC = "" Then Exit Do
            If CDbl(Val(ctlImage(Y).RC.Substring(1, 3))) >= 109 Then
                THIS_QUAD = 4
            ElseIf CDbl(Val(ctlImage(Y).RC.Substring(1, 3))) >= 73 Then
                THIS_QUAD = 3
            ElseIf CDbl(Val(ctlImage(Y).RC.Substring(1, 3))) >= 37 Then
                THIS_QUAD = 2
            Else
                THIS_QUAD = 1
            End If
        Loop

        endPaint()
    End Sub

    ''' <summary>
    ''' Reads the seats of the selected show (SC_&lt;name&gt;_0) or package (PSC_&lt;name&gt;)
    ''' ordered by Seats, and fills ctlImage with one entry per non-aisle seat: grid position, price
    ''' model, kind Tag, name, section and RC. Only quadrant 1 is painted, and each quadrant button
    ''' is enabled only if its quadrant holds a seat.
    ''' </summary>
    Public Sub getTheSeats()
        ' Each is enabled again below as soon as a seat of its quadrant is read.
        QuadButn4.Enabled = False
        QuadButn3.Enabled = False
        QuadButn2.Enabled = False

        startPaint()
        Dim theLastX As Integer, newX As Integer = 1
        Dim X As Integer
        Dim rsLocal As New DataSet
        Dim SC_showNameArray() As String = Split(ShowNamesList.Text, "|")
        SC_showNameArray(0) = SC_showNameArray(0).Trim

        If formLbl.Text = "NON-PACKAGE" Then
            ' The table name comes from the trimmed name part of the selected item; for example,
            ' "Gala" reads [SC_Gala_0].
            rsLocal = theDBClass.getDatasetSubset(1, "SELECT * FROM [SC_" & SC_showNameArray(0) & "_0] ORDER BY [Seats]", "")
        Else
            rsLocal = theDBClass.getDatasetSubset(1, "SELECT * FROM [PSC_" & SC_showNameArray(0) & "] ORDER BY [Seats]", "")
        End If

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_SEATs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        ' R is a row number and S a count of seats, both read from the row that opens each group;
        ' characters 1-3 of Seats give the row, as in every quadrant test in this form.
        Dim R As Integer, S As Integer, T As Integer
        Dim u As String
        R = CInt(Val(rsLocal.Tables(0).Rows(0).Item("Seats").ToString.Substring(1, 3)))
        S = CInt(Val(rsLocal.Tables(0).Rows(0).Item("Seats").ToString.Substring(6)))
        theLastX = 0
        While theLastX <> rsLocal.Tables(0).Rows.Count
            ' The For increments theLastX before reading, so the row that supplied R and S is not
            ' itself made a seat; the next S rows are read, stopping early at the end of the
            ' table.
            For Y As Integer = 1 To S
                theLastX += 1
                If theLastX = rsLocal.Tables(0).Rows.Count Then Exit For
                ' Quadrant from the row: row 80 is at least 73, so quadrant 3.
                thisQuad = 1
                If CDbl(Val(rsLocal.Tables(0).Rows(theLastX).Item("Seats").ToString.Substring(1, 3))) >= 109 Then
                    thisQuad = 4
                    QuadButn4.Enabled = True
                ElseIf CDbl(Val(rsLocal.Tables(0).Rows(theLastX).Item("Seats").ToString.Substring(1, 3))) >= 73 Then
                    thisQuad = 3
                    QuadButn3.Enabled = True
                ElseIf CDbl(Val(rsLocal.Tables(0).Rows(theLastX).Item("Seats").ToString.Substring(1, 3))) >= 37 Then
                    thisQuad = 2
                    QuadButn2.Enabled = True
                End If

                u = CStr(rsLocal.Tables(0).Rows(theLastX).Item("KnownAs"))

                ' Aisle rows use up a table row but no ctlImage slot, so newX does not move.
                If u = "$AISLE$" Then GoTo SkipThat
                ' Grid position example: seat number 80 gives 80 Mod 75 = 5 and Left 10 + 5 * 12 =
                ' 70, and a multiple of 75 maps to column 75; row 40 gives 40 Mod 36 = 4 and Top
                ' 56, and row 36 maps to 36 (Top 504). Every quadrant thus reuses the same 36 rows
                ' by 75 columns.
                T = CInt(Val(rsLocal.Tables(0).Rows(theLastX).Item("Seats").ToString.Substring(5)) Mod 75)
                If T = 0 Then T = 75
                ctlImage(newX).Left = 10 + (T * 12)
                X = CInt(R Mod 36)
                If X = 0 Then X = 36
                ctlImage(newX).Top = 0 + (X * 14)
                ctlImage(newX).PrModel = CInt(rsLocal.Tables(0).Rows(theLastX).Item("PriceModel"))
                ' Only quadrant 1 is drawn now; other seats just get their kind Tag (N3 for ADA,
                ' N8 for OBS, N0 otherwise), the same value paintASeat sets when they are drawn
                ' later.
                If thisQuad = 1 Then
                    paintASeat(rsLocal.Tables(0).Rows(theLastX).Item("KnownAs").ToString, newX)
                Else
                    ctlImage(newX).Tag = CStr(IIf(u.IndexOf("$ADA$") <> -1, "N3", IIf(u.IndexOf("$OBS$") <> -1, "N8", "N0")))
                End If

                ctlImage(newX).KnownAs = CStr(rsLocal.Tables(0).Rows(theLastX).Item("KnownAs"))
                ctlImage(newX).SectionID = CInt(rsLocal.Tables(0).Rows(theLastX).Item("SectionID"))
                ctlImage(newX).RC = CStr(rsLocal.Tables(0).Rows(theLastX).Item("Seats"))
                newX += 1
                ' ctlImageCount runs one ahead of the last filled slot until it is decremented
                ' after the loop.
                ctlImageCount = newX
SkipThat:
            Next

            ' Steps onto the row after the group, which opens the next group.
            theLastX += 1
            If theLastX > rsLocal.Tables(0).Rows.Count - 1 Then Exit While
            R = CInt(Val(rsLocal.Tables(0).Rows(theLastX).Item("Seats").ToString.Substring(1, 3)))
            S = CInt(Val(rsLocal.Tables(0).Rows(theLastX).Item("Seats").ToString.Substring(6)))
        End While

        ' ctlImageCount now equals the number of seats: 300 seats leave newX at 301 and the count
        ' at 300.
        ctlImageCount -= 1
        ' An empty RC after the last seat is the end marker that the quadrant scans stop at.
        For X = ctlImageCount + 1 To UBound(ctlImage)
            ctlImage(X).RC = ""
        Next
        thisQuad = 1
        ImgMagnify.Left = ctlImage(1).Left
        ImgMagnify.Top = ctlImage(1).Top
        ImgMagnify.Tag = ctlImage(1).Tag

        ' The row icon and magnifier start on seat 1, the first seat of quadrant 1.
        RowIcon.Top = mainPicture.Top + ctlImage(1).Top
        whichSeat = 1

        RowScroll.Minimum = 1
        ' R is the last row read. In quadrants 1 and 2 the scroller never goes past 36, the rows
        ' of one quadrant.
        RowScroll.Maximum = CInt(IIf(R > 36, 36, R))

        ignoreThis = True
        RowScroll.Value = 1
        lastRowScroll = 1
        ignoreThis = False

        endPaint()
        QLbl.Text = "1"
    End Sub

    ''' <summary>
    ''' Loads a newly picked show or package: after an unsaved-work check it calls getTheSeats,
    ''' reads the nine category names and rebuilds PrModelList from the price model table. The order
    ''' of the lines fixes each letter, and the letter fixes the PrModel number.
    ''' </summary>
    Private Sub ShowNamesList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowNamesList.SelectedIndexChanged
        ' GoButn_Click also calls this directly after a copy, with SAVEDYourWork already True so
        ' no prompt appears.
        If ignoreThis = True Then Exit Sub
        If SAVEDYourWork = False Then
            Dim hitMsgBox As MsgBoxResult = MsgBox("You have not saved these Pricing Assignments..." & vbCrLf & vbCrLf & "Click 'OK' to continue anyway, 'CANCEL' to allow you to Save Your Work...", MsgBoxStyle.Critical + MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Save Your Work?")
            ' Cancel puts the old selection back with handlers suppressed and opens tab 4.
            If hitMsgBox = MsgBoxResult.Cancel Then
                TabControl1.SelectedIndex = 4
                ignoreThis = True
                ShowNamesList.SelectedIndex = lastIndex
                ignoreThis = False
                Exit Sub
            End If
        End If

        Call getTheSeats()

        Dim rs_Categories As New DataSet
        Dim SC_showNameArray() As String = Split(ShowNamesList.Text, "|")
        SC_showNameArray(0) = SC_showNameArray(0).Trim

        ' One row is read; CategoryNName columns that are null become empty strings. If the table
        ' has no rows, CatNameText keeps what it held before.
        rs_Categories = theDBClass.getDataset(1, "PrModelCategoryNames_" & SC_showNameArray(0), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the The PrModelCategoryNames: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        If Not (rs_Categories Is Nothing) Then
            If rs_Categories.Tables(0).Rows.Count <> 0 Then
                Dim theIndex As Integer
                For theIndex = 1 To 9
                    CatNameText(theIndex) = CStr(IIf(rs_Categories.Tables(0).Rows(0).Item("Category" & CStr(theIndex) & "Name") Is DBNull.Value, "", rs_Categories.Tables(0).Rows(0).Item("Category" & CStr(theIndex) & "Name")))
                Next
                rs_Categories.Clear()
                rs_Categories.Dispose()
            End If
        End If

        PrModelList.Items.Clear()
        rs_Categories = New DataSet

        rs_Categories = theDBClass.getDatasetSubset(1, "SELECT * FROM [PriceModels_" & SC_showNameArray(0) & "] ORDER BY [ModelID]", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the The PRICE MODELS: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        ' With no price models nothing can be assigned, so the tabs are disabled and the work is
        ' marked saved so that leaving does not prompt.
        If rs_Categories Is Nothing OrElse rs_Categories.Tables(0).Rows.Count = 0 Then
            MsgBox("It appears that you have not yet assigned Price Codes to this show. This must be done before assigning codes to seats.", MsgBoxStyle.Critical, "Sorry")
            TabControl1.Enabled = False
            SAVEDYourWork = True
            Exit Sub
        End If

        TabControl1.Enabled = True

        Dim el As String = "A"
        Dim theNewModelText As String, theColumn As Decimal
        For X As Integer = 0 To rs_Categories.Tables(0).Rows.Count - 1
            ' Each line starts "#A" padded to 4 characters, then nine 24-character columns: column
            ' Y is "Name: $price" padded with 50 spaces and cut so the line is 4 + Y * 24 long.
            ' Example: "#A  Adult: $45" padded to 28 characters after the first category; the full
            ' line is 220.
            theNewModelText = "#" & el & Space(10)
            theNewModelText = theNewModelText.Substring(0, 4)
            For Y As Integer = 1 To 9
                If CatNameText(Y) <> "" Then
                    ' Only categories that have a name read their price column.
                    theColumn = CDec(rs_Categories.Tables(0).Rows(X).Item("Category" & CStr(Y)))
                    theNewModelText += CatNameText(Y) & ": $" & theColumn
                    theNewModelText += Space(50)
                    theNewModelText = theNewModelText.Substring(0, 4 + (Y * 24))
                Else
                    theNewModelText += Space(50)
                    theNewModelText = theNewModelText.Substring(0, 4 + (Y * 24))
                End If
            Next
            ' Next letter: A, B, C and so on in ModelID order; the letter is later turned back
            ' into a model number by Asc - 65 + 1.
            el = Chr(Asc(el) + 1)
            PrModelList.Items.Add(theNewModelText)
        Next

        rs_Categories.Clear()
        rs_Categories.Dispose()

        ' Selecting the first line makes model A the default for the assign buttons.
        PrModelList.SelectedIndex = 0
        ignoreThis = False
        ' A freshly loaded show counts as unsaved, so leaving without saving asks even if no seat
        ' was changed, as the exit message describes.
        SAVEDYourWork = False
        lastIndex = ShowNamesList.SelectedIndex
        PrModelList.Focus()
    End Sub

    ''' <summary>
    ''' Moves the row icon and magnifier to the row chosen on the scroller within the current
    ''' quadrant, then sets the scroller to the row actually reached. When the chosen row has no
    ''' seats, moving down lands on the next row with seats and moving up on the previous one.
    ''' </summary>
    Private Sub RowScroll_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RowScroll.ValueChanged
        Dim X As Integer, theLeftButn As Integer, Z As Integer, T As Integer

        If ignoreThis = True Then Exit Sub

        ' Keeps the value in 1-36 for quadrants 1 and 2 and 37-72 for 3 and 4; each correction is
        ' made with handlers suppressed, and 73 is put back to 72 with nothing else moved.
        If thisQuad = 1 Or thisQuad = 2 Then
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

        If thisQuad = 3 Or thisQuad = 4 Then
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

        For X = 1 To UBound(ctlImage)
            'Loop Until the Right Row appears....
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 109 And thisQuad = 4 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 73 And thisQuad = 3 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 37 And thisQuad = 2 Then Exit For
            If thisQuad = 1 Then
                X = 1
                Exit For
            End If
        Next

        theLeftButn = X


        ' The target Top is the scroller value times 14, less 36 rows in quadrants 3 and 4;
        ' quadrant 3 at value 40 looks for Top 4 * 14 = 56. The 2699 further indexes cover 36 rows
        ' of 75 seats, the most a quadrant's grid holds.
        If lastRowScroll < RowScroll.Value Then

            ' Moving down: the first seat at or below the target row is taken.
            For X = theLeftButn To theLeftButn + 2699
                If ctlImage(X).Top >= CInt(IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) * 14) Then
                    RowIcon.Top = mainPicture.Top + 0 + ctlImage(X).Top
                    ImgMagnify.Top = ctlImage(X).Top
                    ImgMagnify.Left = ctlImage(X).Left
                    Exit For
                End If
            Next
        Else
            ' Moving up: an exact row match is taken, otherwise the next branch handles it.
            For X = theLeftButn To theLeftButn + 2699
                If ctlImage(X).Top = CInt(IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) * 14) Then
                    RowIcon.Top = mainPicture.Top + 0 + ctlImage(X).Top
                    ImgMagnify.Top = ctlImage(X).Top
                    ImgMagnify.Left = ctlImage(X).Left
                    Exit For
                ElseIf ctlImage(X).Top > CInt(IIf(thisQuad = 3 Or thisQuad = 4, RowScroll.Value - 36, RowScroll.Value) * 14) Then
                    Z = X - 1
                    Do While Z >= 1
                        If ctlImage(X).Top <> ctlImage(Z).Top Then
                            Exit Do
                        End If
                        Z -= 1
                    Loop
                    For T = Z To 1 Step -1
                        If ctlImage(T).Top <> ctlImage(Z).Top Then
                            Exit For
                        End If
                    Next
                    RowIcon.Top = mainPicture.Top + 0 + ctlImage(T + 1).Top
                    ImgMagnify.Top = ctlImage(T + 1).Top
                    ImgMagnify.Left = ctlImage(T + 1).Left
                    Exit For
                End If
            Next
        End If

        ' Re-derives the value from the magnifier's Top so it names the row reached: Top 70 gives
        ' 5 in quadrant 1 and 41 in quadrant 3.
        ignoreThis = True
        RowScroll.Value = CInt(ImgMagnify.Top / 14) + IIf(thisQuad = 3 Or thisQuad = 4, 36, 0)
        ignoreThis = False

        RowLbl.Text = "Row Number: " & CStr(RowScroll.Value)
        lastRowScroll = RowScroll.Value
    End Sub

    ''' <summary>
    ''' Starts a new back buffer the size of mainPicture; on the first call there is no bitmap to
    ''' dispose, and the Try absorbs the resulting exception. Call before any PaintSeat, and follow
    ''' with endPaint.
    ''' </summary>
    Public Sub startPaint()
        Try
            lBitmap.Dispose()
            lBitmap = Nothing
        Catch ex As Exception
        End Try
        lBitmap = New Bitmap(mainPicture.Width, mainPicture.Height)
        lGraphics = Graphics.FromImage(lBitmap)
    End Sub

    ''' <summary>
    ''' Draws one seat by its KnownAs marker (ADA image, OBS image, or the legend image of its
    ''' PrModel) and sets its Tag unselected. Tags have two characters: N or Y for unselected or
    ''' selected, then 0, 3 or 8 for an ordinary, ADA or OBS seat; the selection code keeps the
    ''' second and swaps the first.
    ''' </summary>
    Public Sub paintASeat(ByVal theKnownAs As String, ByVal theIndex As Integer)
        If theKnownAs.IndexOf("$ADA$") <> -1 Then
            PaintSeat(theIndex, ADAImage)
            ctlImage(theIndex).Tag = "N3"
        ElseIf theKnownAs.IndexOf("$OBS$") <> -1 Then
            PaintSeat(theIndex, AOImage)
            ctlImage(theIndex).Tag = "N8"
        Else
            PaintSeat(theIndex, PrLegendImg(ctlImage(theIndex).PrModel))
            ctlImage(theIndex).Tag = "N0"
        End If
    End Sub

    ''' <summary>
    ''' Copies the top-left 10 by 12 pixels of the source image to the seat's spot; grid cells are
    ''' 12 by 14, so a 2-pixel gap remains. Draws only into the back buffer, so startPaint must have
    ''' run.
    ''' </summary>
    Public Sub PaintSeat(ByVal theIndex As Integer, ByVal srcImage As PictureBox)
        Dim dstRect As RectangleF
        dstRect.X = ctlImage(theIndex).Left
        dstRect.Y = ctlImage(theIndex).Top
        dstRect.Width = 10
        dstRect.Height = 12

        Dim srcRect As RectangleF
        srcRect.X = 0
        srcRect.Y = 0
        srcRect.Width = 10
        srcRect.Height = 12

        lGraphics.DrawImage(srcImage.Image, dstRect, srcRect, GraphicsUnit.Pixel)
    End Sub


    ''' <summary>
    ''' Shows the back buffer; handlers that repaint single seats call this again to show the same
    ''' bitmap with their changes.
    ''' </summary>
    Public Sub endPaint()
        mainPicture.Image = lBitmap
    End Sub

    ''' <summary>
    ''' Toggles the seat under the magnifier or, when the mouse-down saw Shift or the right button,
    ''' selects a rectangle of seats. Selected seats are drawn with SelectedImage, their Tag starts
    ''' with Y, and their index is listed in ListBox1 as "index|index" for the assign and cancel
    ''' buttons.
    ''' </summary>
    Private Sub ImgMagnify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImgMagnify.Click
        Dim X As Integer, YYY As Integer, XXXX As Integer
        PrModelList.Focus()
        ' Range mode first finds an anchor, a seat already selected: to the right in the same row,
        ' then to the left, then anywhere; with none, the click falls back to a single toggle.
        If ShiftIsDown = True Then
            'Shift is pressed
            X = whichSeat
            Dim XX As Integer = 0
            ' The right-hand search also stops at index 2700.
            While ctlImage(X).Top = ctlImage(whichSeat).Top And X < 2700
                X += 1
                If ctlImage(X).Tag <> "" Then
                    If ctlImage(X).Tag.Substring(0, 1) = "Y" Then
                        XXXX = X
                        XX = 1
                        Exit While
                    End If
                End If
            End While

            If XX <> 1 Then
                X = whichSeat
                XX = 0
                While ctlImage(X).Top = ctlImage(whichSeat).Top
                    X -= 1
                    ' Reaching index 0 ends the left search, and seat 1 becomes the anchor.
                    If X = 0 Then
                        XX = 1
                        XXXX = XX
                        Exit While
                    End If
                    If ctlImage(X).Tag <> "" Then
                        If ctlImage(X).Tag.Substring(0, 1) = "Y" Then
                            XX = 1
                            XXXX = X
                            Exit While
                        End If
                    End If
                End While
            End If
            ' Searches all seats; when the loop runs out (XX = ctlImageCount + 1) there is no
            ' anchor.
            If XX <> 1 Then
                For XX = 1 To ctlImageCount
                    If ctlImage(XX).Tag <> "" Then
                        If ctlImage(XX).Tag.Substring(0, 1) = "Y" And XX <> whichSeat Then
                            XXXX = XX
                            Exit For
                        End If
                    End If
                Next
                If XX = ctlImageCount + 1 Then
                    GoTo SkipThat
                End If
            End If

            ' The next steps set XXXX to the upper-left corner and whichSeat to the lower-right
            ' corner of the rectangle between the anchor and the clicked seat, in ctlImage order.
            If XXXX < whichSeat Then
                ' Anchor earlier but to the right: X walks back from the anchor to a seat in the
                ' clicked seat's column, and YYY walks forward from the clicked seat to one in the
                ' anchor's column; these become the new corners.
                If ctlImage(whichSeat).Left < ctlImage(XXXX).Left Then
                    '-----The bar is to be drawn FROM right TO left
                    X = XXXX
                    Do While ctlImage(X).Left <> ctlImage(whichSeat).Left
                        X -= 1
                        If X = 0 Then Exit Do
                    Loop
                    YYY = whichSeat
                    Do While ctlImage(YYY).Left <> ctlImage(XXXX).Left
                        YYY += 1
                        If YYY >= ctlImageCount + 1 Then Exit Do
                    Loop
                    whichSeat = YYY
                    XXXX = X
                End If
            Else
                ' Anchor later and to the left: the mirror case, walking back from the clicked
                ' seat and forward from the anchor.
                If ctlImage(whichSeat).Left > ctlImage(XXXX).Left Then
                    '-----The bar is to be drawn FROM left TO right
                    X = whichSeat
                    Do While ctlImage(X).Left <> ctlImage(XXXX).Left
                        X -= 1
                        If X = 0 Then Exit Do
                    Loop
                    YYY = XXXX
                    Do While ctlImage(YYY).Left <> ctlImage(whichSeat).Left
                        YYY += 1
                        If YYY >= ctlImageCount + 1 Then Exit Do
                    Loop
                    whichSeat = YYY
                    XXXX = X
                Else
                    '-----The bar is to be flipped!
                    X = whichSeat
                    ' Otherwise the anchor already is the lower-right corner, so the two are
                    ' swapped.
                    whichSeat = XXXX
                    XXXX = X
                End If
            End If

            ' XX is the rectangle's width in pixels: corners at Left 70 and 106 give 36, four seat
            ' columns (70, 82, 94, 106).
            XX = ctlImage(whichSeat).Left - ctlImage(XXXX).Left
            X = XXXX
            Dim XXX As Integer = 0, XXX_PRIMER As Integer = X
            ' Selects seats from XXXX to whichSeat row by row; XXX_PRIMER is the current row's
            ' left-edge seat, and XXX is how far the last seat handled lies to its right.
            While X <= whichSeat
                If ctlImage(X).Tag <> "" Then
                    If ctlImage(X).Tag.Substring(1, 1) = "0" Or ctlImage(X).Tag.Substring(1, 1) = "3" Or ctlImage(X).Tag.Substring(1, 1) = "8" Then
                        PaintSeat(X, SelectedImage)

                        ctlImage(X).Tag = "Y" & Mid(ctlImage(X).Tag, 2)
                        ' A seat already in ListBox1 is not added twice; if the scan finishes
                        ' without a match, YYY equals the item count.
                        For YYY = 0 To ListBox1.Items.Count - 1
                            Dim nameArray() As String = Split(ListBox1.Items(YYY).ToString, "|")
                            If CDbl(nameArray(1)) = X Then Exit For
                        Next
                        If YYY = ListBox1.Items.Count Then
                            ListBox1.Items.Add(CStr(X) & "|" & CStr(X))
                        End If
                    End If
                End If

                XXX = ctlImage(X).Left - ctlImage(XXX_PRIMER).Left
                X += 1
                ' Past the right edge: skip the rest of this row, then advance to the seat in the
                ' left corner's column, which starts the next row.
                If XXX >= XX Then
                    If X = whichSeat + 1 Then Exit While
                    Do While ctlImage(X).Top = ctlImage(XXX_PRIMER).Top
                        X += 1
                        If X >= ctlImageCount + 1 Then Exit Do
                    Loop
                    If X = ctlImageCount Then Exit While
                    Do While ctlImage(X).Left <> ctlImage(XXXX).Left
                        X += 1
                        If X >= ctlImageCount + 1 Then Exit Do
                    Loop
                    XXX_PRIMER = X
                    XXX = 0
                End If
            End While

            Me.Refresh()
            endPaint()
        Else
' Single toggle: ImgMagnify.Tag, copied from the seat when the magnifier last moved, decides; N
' makes the seat selected, and otherwise it gets the image for its kind back.
SkipThat:
            'Just Toggle This One
            If ImgMagnify.Tag.ToString.Substring(0, 1) = "N" Then
                'New Setting is SELECTED
                PaintSeat(whichSeat, SelectedImage)
                ctlImage(whichSeat).Tag = "Y" & Mid(ctlImage(whichSeat).Tag, 2)
                ListBox1.Items.Add(CStr(whichSeat) & "|" & CStr(whichSeat))
            Else
                'New Setting is UN-SELECTED
                If ctlImage(whichSeat).Tag.Substring(1, 1) = "0" Then
                    PaintSeat(whichSeat, PrLegendImg(ctlImage(whichSeat).PrModel))
                ElseIf ctlImage(whichSeat).Tag.Substring(1, 1) = "3" Then
                    PaintSeat(whichSeat, ADAImage)
                ElseIf ctlImage(whichSeat).Tag.Substring(1, 1) = "8" Then
                    PaintSeat(whichSeat, AOImage)
                End If
                ctlImage(whichSeat).Tag = "N" & Mid(ctlImage(whichSeat).Tag, 2)

                ' Walks backwards so RemoveAt does not shift entries still to be checked; every
                ' entry for this seat is removed.
                For X = ListBox1.Items.Count - 1 To 0 Step -1
                    If ListBox1.Items(X) = CStr(whichSeat) & "|" & CStr(whichSeat) Then
                        ListBox1.Items.RemoveAt(X)
                    End If
                Next
            End If
            endPaint()
            Me.Refresh()
            ' Updated so the next click on the same seat toggles it back.
            ImgMagnify.Tag = ctlImage(whichSeat).Tag
        End If
    End Sub

    ''' <summary>
    ''' Records the modifiers at mouse-down so the Click that follows knows whether to select a
    ''' range.
    ''' </summary>
    Private Sub ImgMagnify_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImgMagnify.MouseDown
        ShiftIsDown = False
        ' ModifierKeys must equal Keys.Shift exactly, so Shift held together with Ctrl or Alt does
        ' not count.
        If Control.ModifierKeys = Keys.Shift Or e.Button = MouseButtons.Right Then
            ShiftIsDown = True
        End If

    End Sub

    ''' <summary>
    ''' Clears the selection: each listed seat gets its kind's image and an N Tag back, and its
    ''' entry is removed; the loop runs backwards so RemoveAt leaves unvisited entries in place.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim X As Integer, wichOne As Integer

        For X = ListBox1.Items.Count - 1 To 0 Step -1
            Dim nameArray() As String = Split(ListBox1.Items(X).ToString, "|")
            wichOne = CInt(nameArray(1))
            If ctlImage(wichOne).Tag.Substring(1, 1) = "0" Then
                ctlImage(wichOne).Tag = "N0"
                PaintSeat(wichOne, PrLegendImg(ctlImage(wichOne).PrModel))
            ElseIf ctlImage(wichOne).Tag.Substring(1, 1) = "3" Then
                PaintSeat(wichOne, ADAImage)
                ctlImage(wichOne).Tag = "N3"
            ElseIf ctlImage(wichOne).Tag.Substring(1, 1) = "8" Then
                PaintSeat(wichOne, AOImage)
                ctlImage(wichOne).Tag = "N8"
            End If
            ListBox1.Items.RemoveAt(X)
        Next
        endPaint()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Selects every seat of the chosen section in all quadrants but paints only those in the
    ''' current one; a seat in row 80 is quadrant 3 and is drawn only while quadrant 3 is shown.
    ''' </summary>
    Private Sub HilightSectionButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilightSectionButn.Click
        Dim X As Integer, sectionID As Integer

        If SectionList.SelectedIndex = -1 Then Exit Sub

        Dim sectArray() As String = Split(SectionList.Text, "|")

        For X = 1 To ctlImageCount
            sectionID = ctlImage(X).SectionID
            If sectionID = CDbl(sectArray(1)) Then
                Dim theRow As Double = Val(ctlImage(X).RC.Substring(1, 3))
                If CInt(IIf(theRow >= 109, 4, IIf(theRow >= 73, 3, IIf(theRow >= 37, 2, 1)))) = thisQuad Then PaintSeat(X, SelectedImage)
                ctlImage(X).Tag = "Y" & Mid(ctlImage(X).Tag, 2)
                ListBox1.Items.Add(CStr(X) & "|" & CStr(X))
            End If
        Next
        endPaint()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Applies the selected price model to every seat in ListBox1 and redraws it (ADA and OBS seats
    ''' keep their own images), unselects it and empties the list.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim X As Integer, wichOne As Integer
        ' The code is the letter's position: the line "#B..." gives Mid(..., 2, 1) = "B" and 66 -
        ' 65 + 1 = 2, which also indexes PrLegendImg.
        Dim prCode As String = CStr(Asc(Mid(CStr(PrModelList.Items(PrModelList.SelectedIndex)), 2, 1)) - 65 + 1)

        For X = ListBox1.Items.Count - 1 To 0 Step -1
            Dim nameArray() As String = Split(ListBox1.Items(X).ToString, "|")
            wichOne = CInt(nameArray(1))
            ctlImage(wichOne).PrModel = CInt(prCode)
            If ctlImage(wichOne).Tag.Substring(1, 1) = "3" Then
                PaintSeat(wichOne, ADAImage)
                ctlImage(wichOne).Tag = "N3"
            ElseIf ctlImage(wichOne).Tag.Substring(1, 1) = "8" Then
                PaintSeat(wichOne, AOImage)
                ctlImage(wichOne).Tag = "N8"
            Else
                PaintSeat(wichOne, PrLegendImg(CInt(prCode)))
                ctlImage(wichOne).Tag = "N0"
            End If
            ListBox1.Items.RemoveAt(X)
        Next
        SAVEDYourWork = False
        endPaint()
        Me.Refresh()
    End Sub

    'Assign by Row
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Sets the price model on the row picked on the scroller. The row is the quadrant's first
        ' row plus RowScroll.Value - 1, less 36 in quadrants 3 and 4; for example, quadrant 1 with
        ' the scroller on 5 gives row 5. Only PrModel changes here and nothing is repainted, so the
        ' new colours show when the quadrant is redrawn.
        Dim X As Integer, RR_END As Integer, theLeftButn As Integer
        If ctlImage(1).RC Is Nothing Then Exit Sub

        ' Same letter-to-number mapping as in Button1_Click.
        Dim prCode As String = CStr(Asc(Mid(CStr(PrModelList.Items(PrModelList.SelectedIndex)), 2, 1)) - 65 + 1)

        For X = 1 To UBound(ctlImage)
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 109 And thisQuad = 4 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 73 And thisQuad = 3 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 37 And thisQuad = 2 Then Exit For
            If thisQuad = 1 Then
                X = 1
                Exit For
            End If
        Next
        RR_END = CInt(Val(ctlImage(X).RC.Substring(1, 3)) + (RowScroll.Value - 1) - CInt(IIf(thisQuad = 3 Or thisQuad = 4, 36, 0)))
        ' Walks forward to the first seat whose row is at least the target; if that row has no
        ' seats, the next row with seats is used.
        Do While Val(ctlImage(X).RC.Substring(1, 3)) < RR_END
            X += 1
        Loop
        theLeftButn = X
        Dim THIS_QUAD As Integer = thisQuad
        ' Sets the model on each seat sharing X's Top, that is, the whole grid row, stopping after
        ' the last seat.
        Do While ctlImage(theLeftButn).Top = ctlImage(X).Top And THIS_QUAD = thisQuad
            ctlImage(theLeftButn).PrModel = CInt(prCode)
            theLeftButn += 1
            If theLeftButn = ctlImageCount + 1 Then Exit Do

            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 109 Then
                THIS_QUAD = 4
            ElseIf CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 73 Then
                THIS_QUAD = 3
            ElseIf CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 37 Then
                THIS_QUAD = 2
            Else
                THIS_QUAD = 1
            End If
        Loop


        ' Moving the scroller on, unless it is at its maximum, runs RowScroll_ValueChanged, so the
        ' next click assigns the following row.
        RowScroll.Value += CInt(IIf(RowScroll.Value < RowScroll.Maximum, 1, 0))
    End Sub

    'Revert Row to DEFAULT
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Same row walk as Button3_Click, but it sets model 1 and leaves the scroller where it is;
        ' only PrModel changes.
        Dim X As Integer, RR_END As Integer, theLeftButn As Integer
        Dim prCode As String = "1"  'Revert to DEFAULT

        If ctlImage(1).RC Is Nothing Then Exit Sub

        For X = 1 To UBound(ctlImage)
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 109 And thisQuad = 4 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 73 And thisQuad = 3 Then Exit For
            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 37 And thisQuad = 2 Then Exit For
            If thisQuad = 1 Then
                X = 1
                Exit For
            End If
        Next
        RR_END = CInt(Val(ctlImage(X).RC.Substring(1, 3)) + (RowScroll.Value - 1) - CInt(IIf(thisQuad = 3 Or thisQuad = 4, 36, 0)))
        Do While Val(ctlImage(X).RC.Substring(1, 3)) < RR_END
            X += 1
        Loop
        theLeftButn = X
        Dim THIS_QUAD As Integer = thisQuad
        Do While ctlImage(theLeftButn).Top = ctlImage(X).Top And THIS_QUAD = thisQuad
            ctlImage(theLeftButn).PrModel = CInt(prCode)
            theLeftButn += 1
            If theLeftButn = ctlImageCount + 1 Then Exit Do

            If CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 109 Then
                THIS_QUAD = 4
            ElseIf CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 73 Then
                THIS_QUAD = 3
            ElseIf CDbl(Val(ctlImage(X).RC.Substring(1, 3))) >= 37 Then
                THIS_QUAD = 2
            Else
                THIS_QUAD = 1
            End If

        Loop
    End Sub

    Private Sub CancelSelectionButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelSelectionButn.Click
        Button2_Click(sender, e)
    End Sub

    Private Sub AssignBySelectionButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignBySelectionButn.Click
        Button1_Click(sender, e)
    End Sub

    'Assign by Similar Show
    Private Sub GoButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoButn.Click
        ' Copies another show's or package's price model for each seat into this one in the
        ' database, then reloads.
        If AssignByShowList.SelectedIndex = -1 Then Exit Sub
        ' Both lists hold the same items, so equal text means the source is the current show.
        If AssignByShowList.Text = ShowNamesList.Text Then Exit Sub

        Dim X As Integer

        Me.Cursor = Cursors.WaitCursor

        Dim rsLocalSource As New DataSet, SC_showNameArray() As String
        SC_showNameArray = Split(AssignByShowList.Text, "|")
        SC_showNameArray(0) = SC_showNameArray(0).Trim

        rsLocalSource = theDBClass.getDataset(1, "PriceModels_" & SC_showNameArray(0), "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the PRICE_MODELs: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' X keeps the source's price model count, which must match this show's so that model
        ' numbers mean the same on both.
        If rsLocalSource IsNot Nothing AndAlso rsLocalSource.Tables(0).Rows.Count <> 0 Then
            X = rsLocalSource.Tables(0).Rows.Count
            rsLocalSource.Clear()
            rsLocalSource.Dispose()
        Else
            MsgBox("The TABLE: " & "PriceModels_" & SC_showNameArray(0) & " Has No Rows!" & vbCrLf & vbCrLf & _
                "This action can not be completed.", MsgBoxStyle.Critical, "Sorry")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        If formLbl.Text = "NON-PACKAGE" Then
            If X <> PrModelList.Items.Count Then
                MsgBox("The number of Price Models for the show: " & SC_showNameArray(0) & " does not match the number created for this show" & vbCrLf & vbCrLf & _
                    "This action can not be completed.", MsgBoxStyle.Critical, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Dim hitMsgBox_Confirm As MsgBoxResult
                hitMsgBox_Confirm = MsgBox("This will copy the Pricing Model seat assignment pattern from " & SC_showNameArray(0) & " into this show", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Are You Sure?")
                If hitMsgBox_Confirm <> MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If
        Else
            If X <> PrModelList.Items.Count Then
                MsgBox("The number of Price Models in the package: " & SC_showNameArray(0) & " does not match the number created for this package" & vbCrLf & vbCrLf & _
                    "This action can not be completed.", MsgBoxStyle.Critical, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            Else
                Dim hitMsgBox_Confirm As MsgBoxResult
                hitMsgBox_Confirm = MsgBox("This will copy the Pricing Model seat assignment pattern from " & SC_showNameArray(0) & " into this package", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Are You Sure?")
                If hitMsgBox_Confirm <> MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            End If

        End If


        'Get all of the SOURCE SC_SHOWNAME_0 seats
        rsLocalSource = New DataSet
        If formLbl.Text = "NON-PACKAGE" Then
            rsLocalSource = theDBClass.getDataset(1, "SC_" & SC_showNameArray(0) & "_0", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the SC_" & SC_showNameArray(0) & "_0: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Else
            rsLocalSource = theDBClass.getDataset(1, "PSC_" & SC_showNameArray(0), "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the PSC_" & SC_showNameArray(0) & ": " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

        End If


        If rsLocalSource Is Nothing OrElse rsLocalSource.Tables(0).Rows.Count = 0 Then
            MsgBox("The SOURCE TABLE Has No Rows!" & vbCrLf & vbCrLf & _
                    "This action can not be completed.", MsgBoxStyle.Critical, "Sorry")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' Each source seat sends an UPDATE on the target table matched by the Seats text; target
        ' seats with no match in the source keep their model. Single quotes are doubled for SQL
        ' string literals.
        For X = 0 To rsLocalSource.Tables(0).Rows.Count - 1
            'Get the TARGET show name
            SC_showNameArray = Split(ShowNamesList.Text, "|")
            SC_showNameArray(0) = SC_showNameArray(0).Trim

            If formLbl.Text = "NON-PACKAGE" Then
                theDBClass.doProjectExecute("UPDATE [SC_" & SC_showNameArray(0) & "_0] SET [PriceModel]=" & rsLocalSource.Tables(0).Rows(X).Item("PriceModel") & " WHERE [Seats]='" & Replace(rsLocalSource.Tables(0).Rows(X).Item("Seats").ToString, "'", "''") & "'")
            Else
                theDBClass.doProjectExecute("UPDATE [PSC_" & SC_showNameArray(0) & "] SET [PriceModel]=" & rsLocalSource.Tables(0).Rows(X).Item("PriceModel") & " WHERE [Seats]='" & Replace(rsLocalSource.Tables(0).Rows(X).Item("Seats").ToString, "'", "''") & "'")
            End If
        Next

        ' The show's TheShows entry gets the "_1" suffix whether it ended in "_1" or "_0".
        If formLbl.Text = "NON-PACKAGE" Then
            theDBClass.doProjectExecute("UPDATE [TheShows] SET [theShows]='" & Replace(SC_showNameArray(0), "'", "''") & "_1' WHERE [theShows]='" & Replace(SC_showNameArray(0), "'", "''") & "_1' or [theShows]='" & Replace(SC_showNameArray(0), "'", "''") & "_0'")
        End If

        ' Set before the reload so ShowNamesList_SelectedIndexChanged does not prompt; the reload
        ' itself ends by setting SAVEDYourWork back to False.
        SAVEDYourWork = True

        Call ShowNamesList_SelectedIndexChanged(sender, e)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes every seat's PrModel from ctlImage to the seat table; for shows it also writes to
    ''' each performance table SC_&lt;name&gt;_&lt;PerfID&gt;, with the PerfIDs read from the table
    ''' named after the show, and then sets the show's suffix to "_1". One UPDATE is sent per seat
    ''' per table, so 500 seats and 3 performances make 2000 statements.
    ''' </summary>
    Private Sub SaveWorkButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveWorkButn.Click

        Dim X As Integer, YYY As Integer
        Dim rsLocal As DataSet
        Dim SC_showNameArray() As String

        SC_showNameArray = Split(ShowNamesList.Text, "|")
        SC_showNameArray(0) = SC_showNameArray(0).Trim


        rsLocal = New DataSet
        If formLbl.Text = "NON-PACKAGE" Then
            If ShowNamesList.Text = "" Then
                MsgBox("Please select a Show from the list!", MsgBoxStyle.Information, "Sorry")
                ShowNamesList.Focus()
                Exit Sub
            End If
        Else
            If ShowNamesList.Text = "" Then
                MsgBox("Please select a Package Name from the list!", MsgBoxStyle.Information, "Sorry")
                ShowNamesList.Focus()
                Exit Sub
            End If

        End If

        Me.Cursor = Cursors.WaitCursor
        If formLbl.Text = "NON-PACKAGE" Then
            For theSeatIndex As Integer = 1 To ctlImageCount
                ' Every seat whose Tag kind is 0, 3 or 8 is written, selected or not, since only
                ' the second character is tested.
                If ctlImage(theSeatIndex).Tag.Substring(1, 1) = "3" Or ctlImage(theSeatIndex).Tag.Substring(1, 1) = "0" Or ctlImage(theSeatIndex).Tag.Substring(1, 1) = "8" Then
                    theDBClass.doProjectExecute("UPDATE [SC_" & SC_showNameArray(0) & "_0] SET [PriceModel]=" & ctlImage(theSeatIndex).PrModel & " WHERE [Seats]='" & Replace(ctlImage(theSeatIndex).RC, "'", "''") & "'")
                End If
            Next
        Else
            For theSeatIndex As Integer = 1 To ctlImageCount
                If ctlImage(theSeatIndex).Tag.Substring(1, 1) = "3" Or ctlImage(theSeatIndex).Tag.Substring(1, 1) = "0" Or ctlImage(theSeatIndex).Tag.Substring(1, 1) = "8" Then
                    theDBClass.doProjectExecute("UPDATE [PSC_" & SC_showNameArray(0) & "] SET [PriceModel]=" & ctlImage(theSeatIndex).PrModel & " WHERE [Seats]='" & Replace(ctlImage(theSeatIndex).RC, "'", "''") & "'")
                End If
            Next
        End If

        If formLbl.Text = "NON-PACKAGE" Then
            rsLocal = theDBClass.getDataset(1, SC_showNameArray(0), "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the show table: " & SC_showNameArray(0) & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            If Not (rsLocal Is Nothing) Then
                If rsLocal.Tables(0).Rows.Count <> 0 Then
                    For X = 0 To rsLocal.Tables(0).Rows.Count - 1
                        For YYY = 1 To ctlImageCount
                            If ctlImage(YYY).Tag.Substring(1, 1) = "3" Or ctlImage(YYY).Tag.Substring(1, 1) = "0" Or ctlImage(YYY).Tag.Substring(1, 1) = "8" Then
                                theDBClass.doProjectExecute("UPDATE [SC_" & SC_showNameArray(0) & "_" & rsLocal.Tables(0).Rows(X).Item("PerfID") & "] SET [PriceModel]=" & ctlImage(YYY).PrModel & " WHERE [Seats]='" & Replace(ctlImage(YYY).RC, "'", "''") & "'")
                            End If
                        Next
                    Next
                End If
            End If
        End If
        If formLbl.Text = "NON-PACKAGE" Then
            theDBClass.doProjectExecute("UPDATE [TheShows] SET [theShows]='" & Replace(SC_showNameArray(0), "'", "''") & "_1' WHERE [theShows]='" & Replace(SC_showNameArray(0), "'", "''") & "_1' or [theShows]='" & Replace(SC_showNameArray(0), "'", "''") & "_0'")
        Else
            ' For packages the name is written back unchanged.
            theDBClass.doProjectExecute("UPDATE [PackageNames] SET [PackageName]='" & Replace(SC_showNameArray(0), "'", "''") & "' WHERE [PackageName]='" & Replace(SC_showNameArray(0), "'", "''") & "'")

        End If
        Me.Cursor = Cursors.Default

        MsgBox("This Seating Chart Has Been Updated!", MsgBoxStyle.Information, "Price Models Have Been Assigned!")
        ' Re-enables the plan menu once the chart is saved.
        frmMain.Form.mnuPlan.Enabled = True

        SAVEDYourWork = True
    End Sub
End Class
