' Handles three buttons of the seating-plan designer form: naming the selected seats, giving them
' an aisle letter, and saving the whole grid of seat controls to database tables. The naming and
' aisle handlers work on the seat indexes listed in ListBox1. For each one they look up the seat
' in ctlImage, rewrite the second character of its Tag, repaint it and drop it from the list, so
' seats whose code they skip stay selected. The save handler reads the same ctlImage array, 2700
' seats per level for TotCap.SelectedIndex + 1 levels. It checks every designator, writes
' SEAT_PLAN and copies it to a table named after the plan, then fills SC_Show_0 and SC_PKG and
' copies those as well. The edit handlers clear WorkWasSaved, and it is set again at the end of a
' complete save.
Imports System.Data.OleDb

Partial Public Class frmMakeSC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives the text in KnownAsText to the selected seats. On tab 3 with several seats listed,
    ''' only the first listed seat is named and the others are deselected and repainted. With one
    ''' seat listed, it names it and can step to the left or right neighbour so the next name can be
    ''' typed at once. Off tab 3, every listed seat whose code is 0 or 3 takes the same name.
    ''' </summary>
    Private Sub AssignKnownAsButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignKnownAsButn.Click

        ' An empty entry fails here too, so the Substring call never sees an empty string.
        If KnownAsText.Text.Length = 0 OrElse IsNumeric(KnownAsText.Text.Substring(0, 1)) Then

            MsgBox("The seat designator MUST BEGIN with a letter, i.e. 'A101'" & vbCrLf & vbCrLf & KnownAsText.Text & " is illegal", MsgBoxStyle.Critical, "Sorry")
            KnownAsText.Focus()
            Exit Sub

        End If

        ' Any accepted name marks the grid as changed, even if no seat ends up renamed.
        WorkWasSaved = False
        Dim i As Integer
        Dim idx As Integer

        ' Runs at most twice: on tab 3 a first pass trims the list to one seat and loops back, so
        ' the single-seat branch names it.
        While True
            If ListBox1.Items.Count = 1 Then

                ' i is 0 here, either by default or because the trimming loop below stops at 0, so
                ' this reads the one remaining item.
                idx = CInt(ListBox1.Items.Item(i))
                ' A seat whose code is neither 0 nor 3 is only deselected, by rewriting its Tag
                ' with its own code, and keeps its old name.
                If ctlImage(idx).Tag.Substring(1, 1) <> "0" And Not (ctlImage(idx).Tag.Substring(1, 1) = "3") Then
                    ctlImage(idx).Tag = "N" & ctlImage(idx).Tag.Substring(1, 1)
                    ListBox1.Items.RemoveAt(0)
                Else
                    ' Code 3 seats keep code 3 and the ADA image and get the name with a $ADA$
                    ' prefix; code 0 seats get the plain name and Step4Img.
                    If ctlImage(idx).Tag.Substring(1, 1) = "3" Then
                        ctlImage(idx).Tag = "N" & "3"
                        ctlImage(idx).KnownAs = "$ADA$" & KnownAsText.Text
                        PaintSeat(idx, Me.ADAImage)
                    ElseIf ctlImage(idx).Tag.Substring(1, 1) = "8" Then
                        ctlImage(idx).Tag = "N" & "8"
                        ctlImage(idx).KnownAs = "$OBS$" & KnownAsText.Text
                        PaintSeat(idx, Me.AOImage)
                    Else
                        ctlImage(idx).Tag = "N" & "0"
                        ctlImage(idx).KnownAs = KnownAsText.Text
                        PaintSeat(idx, Me.Step4Img)
                    End If
                    ' Naming a seat clears any customer link by setting CustomerID to -1.
                    ctlImage(idx).CustomerID = -1
                    ListBox1.Items.RemoveAt(0)
                End If
                ' whichSeat stays at the named seat when ThenGoOpt1 is checked; otherwise it moves
                ' one index to the chosen side.
                whichSeat = idx
                If Me.ThenGoOpt1.Checked Then
                    ShiftIsDown = 0
                Else
                    ' ThenGoOptL steps to the previous index and any other choice to the next one;
                    ' either way the step is abandoned at the end of the row, with the name
                    ' already applied and no new seat selected.
                    If Me.ThenGoOptL.Checked Then
                        whichSeat -= 1
                        ' Stops when the neighbour sits on another line of the form, which marks
                        ' the end of the row.
                        If ctlImage(whichSeat).Top <> ctlImage(idx).Top Then
                            Exit Sub
                        End If
                    Else
                        whichSeat += 1
                        ' Going right, a neighbour that sits on a row further down has a larger
                        ' Top, which ends the step.
                        If ctlImage(whichSeat).Top > ctlImage(idx).Top Then
                            Exit Sub
                        End If
                    End If
                    ShiftIsDown = 0
                    ' Moves the magnifier over the neighbour, copying its code into the Tag, and
                    ' then calls ImgMagnify_Click, so that handler acts on the neighbour's
                    ' position and code.
                    ImgMagnify.Tag = "N" & ctlImage(whichSeat).Tag.Substring(1, 1)
                    ImgMagnify.Left = ctlImage(whichSeat).Left
                    ImgMagnify.Top = ctlImage(whichSeat).Top
                    Call ImgMagnify_Click(sender, e)

                    ' Selects the last character of the kept text, so typing replaces it: with
                    ' 'A101' the final 1 is selected and typing 2 gives 'A102'. The check at the
                    ' top guarantees at least one character, so SelectionStart is never negative.
                    KnownAsText.Focus()
                    KnownAsText.SelectionStart = KnownAsText.Text.Length - 1
                    KnownAsText.SelectionLength = 1
                End If
                endPaint()
                Exit Sub
            End If
            ' Off tab 3, or with nothing listed, the loop is left for the bulk naming below.
            If Me.TabControl1.SelectedIndex <> 3 OrElse ListBox1.Items.Count = 0 Then
                Exit While
            End If
            ' Walks backwards down to index 1, so RemoveAt does not shift the items still to
            ' visit, and keeps item 0 as the seat to name.
            i = ListBox1.Items.Count - 1
            While i >= 1
                idx = CInt(ListBox1.Items.Item(i).ToString)
                ' Each deselected seat is repainted from its state: a $REMOVE$ name gives code 2
                ' and the reserved image, codes 3 and 8 keep their own images, and everything else
                ' returns to code 0 with the plain seat image.
                If ctlImage(idx).KnownAs.IndexOf("$REMOVE$") <> -1 Then
                    ctlImage(idx).Tag = "N" & "2"
                    PaintSeat(idx, Me.RsrvdImg)
                ElseIf ctlImage(idx).Tag.Substring(1, 1) = "3" Then
                    PaintSeat(idx, Me.ADAImage)
                    ctlImage(idx).Tag = "N" & "3"
                ElseIf ctlImage(idx).Tag.Substring(1, 1) = "8" Then
                    PaintSeat(idx, Me.AOImage)
                    ctlImage(idx).Tag = "N" & "8"
                Else
                    PaintSeat(idx, Me.ASeatImg)
                    ctlImage(idx).Tag = "N" & "0"
                End If
                ListBox1.Items.RemoveAt(i)
                i -= 1
            End While
        End While

        ' Names every listed seat with code 0 or 3 with the same text, walking backwards so
        ' removals don't disturb the indexes still to visit. Seats with other codes stay listed.
        ' Several seats can end up with one name here, and the save handler refuses such
        ' duplicates.
        i = ListBox1.Items.Count - 1
        While i >= 0
            idx = CInt(ListBox1.Items.Item(i).ToString)
            If ctlImage(idx).Tag.Substring(1, 1) = "0" Or ctlImage(idx).Tag.Substring(1, 1) = "3" Then
                If ctlImage(idx).Tag.Substring(1, 1) = "3" Then
                    ctlImage(idx).Tag = "N" & "3"
                    ctlImage(idx).KnownAs = "$ADA$" & KnownAsText.Text
                    PaintSeat(idx, Me.ADAImage)
                ElseIf ctlImage(idx).Tag.Substring(1, 1) = "8" Then
                    ctlImage(idx).Tag = "N" & "8"
                    ctlImage(idx).KnownAs = "$OBS$" & KnownAsText.Text
                    PaintSeat(idx, Me.AOImage)
                Else
                    ctlImage(idx).Tag = "N" & "0"
                    ctlImage(idx).KnownAs = KnownAsText.Text
                    PaintSeat(idx, Me.Step4Img)
                End If
                ctlImage(idx).CustomerID = -1
                ListBox1.Items.RemoveAt(i)
            End If
            i -= 1
        End While
        endPaint()

    End Sub

    ''' <summary>
    ''' Sets an aisle letter on every listed seat with code 0 or 3, storing it as a number in
    ''' PrModel and repainting the seat. Seats with other codes stay listed and unchanged.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exactly one character is accepted, and it must be a letter from A to Z, in either case.
        If AisleIndText.Text.Length <> 1 OrElse IsNumeric(AisleIndText.Text) OrElse Asc(UCase(AisleIndText.Text)) < 65 OrElse Asc(UCase(AisleIndText.Text)) > 90 Then

            MsgBox("Please use an Aisle Indicator like, 'A', 'B', 'C', or 'D'...", MsgBoxStyle.Information, "Sorry")
            Exit Sub

        End If

        WorkWasSaved = False
        Dim i As Integer
        Dim idx As Integer
        i = ListBox1.Items.Count - 1
        While i >= 0
            idx = CInt(ListBox1.Items.Item(i).ToString)
            If ctlImage(idx).Tag.Substring(1, 1) = "0" Or ctlImage(idx).Tag.Substring(1, 1) = "3" Then
                ' Code 3 seats keep the ADA image, while code 0 seats switch to Step5Img to show
                ' they have an aisle letter.
                If ctlImage(idx).Tag.Substring(1, 1) = "3" Then
                    ctlImage(idx).Tag = "N" & "3"
                    ' Converts the letter to a number: 'A' or 'a' gives 1 and 'B' or 'b' gives 2.
                    ctlImage(idx).PrModel = Asc(UCase(AisleIndText.Text)) - 64

                    PaintSeat(idx, Me.ADAImage)
                Else
                    ctlImage(idx).Tag = "N" & "0"
                    ctlImage(idx).PrModel = Asc(UCase(AisleIndText.Text)) - 64
                    PaintSeat(idx, Me.Step5Img)
                End If
                ListBox1.Items.RemoveAt(i)
            End If
            i -= 1
        End While
        endPaint()

    End Sub

    ''' <summary>
    ''' Saves the grid in three stages. It first validates every designator, then chooses or creates
    ''' the plan name, and finally rebuilds SEAT_PLAN, SC_Show_0 and SC_PKG and copies each into a
    ''' table carrying the plan name. Every failure shows a message, restores the cursor and
    ''' returns.
    ''' </summary>
    Private Sub SaveWorkButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveWorkButn.Click
        Dim i, jj, k As Integer
        Dim idx As Integer
        Dim nextIdx As Integer
        Me.Cursor = Cursors.WaitCursor
        ' idx is 1-based and runs through ctlImage in the same order as the nested loops below, so
        ' seat n of level L sits at (L-1)*2700 + n.
        idx = 1

        ' Checks every seat, 2700 per level (36 rows of 75), for a leading digit before anything
        ' is written. The first offender is shown selected on tab 3.
        For k = 1 To 36 * (TotCap.SelectedIndex + 1)
            For i = 1 To 75
                If IsNumeric(ctlImage(idx).KnownAs.Substring(0, 1)) Then
                    MsgBox("The seat designator MUST BEGIN with a letter, i.e. 'A101'" & vbCrLf & vbCrLf & ctlImage(idx).KnownAs & " is illegal", MsgBoxStyle.Critical, "Sorry")

                    TabControl1.SelectedIndex = 3
                    ImgMagnify.Top = ctlImage(idx).Top
                    ImgMagnify.Left = ctlImage(idx).Left
                    PaintSeat(idx, Me.SelectedImage)
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                idx += 1


            Next
        Next

        Dim seat_plan_ds As New DataSet
        Dim sc_ds As DataSet
        Dim pkg_ds As DataSet
        Dim repdp As System.Windows.Forms.DialogResult
        Dim m_dictionary As Hashtable
        Dim section_id As Integer
        Dim population As Integer
        Dim sp_da As OleDbDataAdapter
        Dim pkg_da As OleDbDataAdapter
        Dim row As DataRow
        Dim temp As DataRow
        Dim sp_rec() As String
        Dim seat_plan_name As String
        ' A whichKindofPlan of 1 saves back under the name shown in SeatPlanList without asking;
        ' any other value asks for a new name.
        If whichKindofPlan = 1 Then
            seat_plan_name = Me.SeatPlanList.Text
        Else
            ' When TSSFREE is 0, any existing row in seatPlans blocks saving a second plan.
            If TSSFREE = 0 Then
                seat_plan_ds = theDBClass.getMT_ProjectTbl("SELECT * FROM [seatPlans]")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the seatPlans Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                If Not seat_plan_ds Is Nothing Then
                    If seat_plan_ds.Tables(0).Rows.Count > 0 Then
                        seat_plan_ds.Clear()
                        seat_plan_ds.Dispose()
                        seat_plan_ds = Nothing
                        repdp = MsgBox("Sorry, You may only have 1 Seating Plan while using ZALVINIA FREE", MsgBoxStyle.Exclamation, "Sorry")
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            End If
            ' Loops until a name is accepted. An empty answer, which is also what InputBox returns
            ' on Cancel, ends the save, and a name with a refused character asks again.
            While True
                seat_plan_name = InputBox("Please enter a 'Seating Plan Name' for this plan...")
                If seat_plan_name = "" Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                If Not NoneOfTheseChars(seat_plan_name) Then
                    MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the SEATING PLAN NAME", MsgBoxStyle.Information, "Sorry")
                    Continue While
                End If
                Me.Refresh()
                ' Names are compared upper-cased, with single quotes doubled for the SQL literal.
                ' A new name is inserted upper-cased, while seat_plan_name keeps the typed casing
                ' for the table names below.
                seat_plan_ds = theDBClass.getMT_ProjectTbl("SELECT * FROM [seatPlans] WHERE UCase$([planName]) = '" & seat_plan_name.ToUpper().Replace("'", "''") & "'")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the seatPlans Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
                If seat_plan_ds Is Nothing OrElse seat_plan_ds.Tables(0).Rows.Count = 0 Then
                    theDBClass.doMTProjectExecute("INSERT INTO [SeatPlans] ([PlanName]) VALUES ('" & seat_plan_name.ToUpper().Replace("'", "''") + "')")
                    Exit While
                End If
                seat_plan_ds.Clear()
                seat_plan_ds.Dispose()
                seat_plan_ds = Nothing
                ' For an existing name, OK reuses it so its tables are replaced further down, and
                ' Cancel asks for another name.
                repdp = MsgBox("This plan name already exists!" & vbCrLf & vbCrLf & "Click 'OK' to continue, or 'CANCEL' to choose another name", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.Critical, "Sorry")
                If repdp <> Windows.Forms.DialogResult.Cancel Then
                    Me.Refresh()
                    Exit While
                End If
            End While
        End If
        ' The bar climbs one step per ten seats and wraps back to 1 at 100, so it only shows
        ' activity; the label carries the actual count.
        idx = 1
        ProgressBar1.Maximum = 100
        ProgressBar1.Minimum = 1
        ProgressBar1.Value = 1
        ProgressBar1.Visible = True
        lblAction.Visible = True
        ' Holds one record per seat, indexed from 1; the declared bound is the upper index, so
        ' slot 0 stays unused.
        Dim sp_rcd(2700 * (TotCap.SelectedIndex + 1)) As String
        m_dictionary = New Hashtable
        lblAction.Text = "Checking Duplications"
        Application.DoEvents()
        For jj = 1 To TotCap.SelectedIndex + 1
            For k = 1 To 36
                For i = 1 To 75
                    ' The Hashtable maps each designator to the RC of its first seat, so a repeat
                    ' can be reported with both locations. $REMOVE$ is never added, so any number
                    ' of removed seats pass.
                    If Not m_dictionary.ContainsKey(ctlImage(idx).KnownAs) Then
                        If ctlImage(idx).KnownAs = "$REMOVE$" Then
                        Else
                            m_dictionary.Add(ctlImage(idx).KnownAs, ctlImage(idx).RC)
                        End If
                        ' Builds the 8-field record RC|name|0|0|0|0|prModel|SectionID, with the
                        ' name replaced by $REMOVE$ for code 2 seats. When split below, the four
                        ' zeros fill Owner, PurchCategory, AmountPaid and PriceModel.
                        sp_rcd(idx) = ctlImage(idx).RC & "|"
                        Select Case ctlImage(idx).Tag.Substring(1, 1)
                            Case "2"
                                sp_rcd(idx) += "$REMOVE$|"
                            Case Else
                                sp_rcd(idx) += ctlImage(idx).KnownAs & "|"
                        End Select
                        sp_rcd(idx) += "0|0|0|0|" & ctlImage(idx).prModel & "|" & ctlImage(idx).SectionID
                    Else
                        MsgBox("There are seats with identical designators (SEAT NAME: " & ctlImage(idx).KnownAs & " at Location: " & m_dictionary(ctlImage(idx).KnownAs) & " and " & ctlImage(idx).RC & ") You must ensure that each seat has a UNIQUE designation...", MsgBoxStyle.Critical, "Very Important!")
                        Me.Cursor = Cursors.Default
                        ProgressBar1.Visible = False
                        lblAction.Visible = False
                        Exit Sub
                    End If
                    idx += 1
                    If idx Mod 10 = 0 Then
                        ProgressBar1.Value += 1
                        If ProgressBar1.Value = ProgressBar1.Maximum Then
                            ProgressBar1.Value = 1
                        End If
                        lblAction.Text = idx & " of " & (2700 * (TotCap.SelectedIndex + 1))
                        Application.DoEvents()
                    End If
                Next
            Next
        Next
        ' SEAT_PLAN is emptied and read back through sp_da, so new rows can be made with NewRow
        ' and pushed through that adapter.
        theDBClass.doMTProjectExecute("DELETE FROM SEAT_PLAN")
        seat_plan_ds = New DataSet
        sp_da = New OleDbDataAdapter
        seat_plan_ds = theDBClass.getMT_ProjectTbl_no_error(sp_da, "SELECT * FROM SEAT_PLAN")
        idx = 1
        For jj = 1 To TotCap.SelectedIndex + 1
            For k = 1 To 36
                For i = 1 To 75

                    row = seat_plan_ds.Tables(0).NewRow()
                    sp_rec = sp_rcd(idx).ToString.Split("|")
                    row("Seats") = sp_rec(0)
                    row("KnownAs") = sp_rec(1)
                    row("Owner") = sp_rec(2)
                    row("PurchCategory") = sp_rec(3)
                    row("AmountPaid") = sp_rec(4)
                    row("PriceModel") = sp_rec(5)
                    row("AisleIndicator") = sp_rec(6)
                    row("SectionID") = sp_rec(7)
                    seat_plan_ds.Tables(0).Rows.Add(row)
                    idx += 1
                    If idx Mod 10 = 0 Then
                        ProgressBar1.Value += 1
                        If ProgressBar1.Value = ProgressBar1.Maximum Then
                            ProgressBar1.Value = 1
                        End If
                        lblAction.Text = idx & " of " & (2700 * (TotCap.SelectedIndex + 1))
                        Application.DoEvents()
                    End If
                Next
                ' Rows go to the database after each row of 75 seats rather than once at the end;
                ' a failure stops the save with earlier rows already stored.
                If Not theDBClass.doMT_ProjectTblUpdate(sp_da, seat_plan_ds) Then
                    MsgBox("There was an Error UPDATING the seating chart.." & vbCrLf & vbCrLf & theDBClass.DBErrorString, MsgBoxStyle.Critical, "Very Important!")
                    Me.Cursor = Cursors.Default
                    ProgressBar1.Visible = False
                    lblAction.Visible = False
                    Exit Sub
                End If
            Next
        Next
        seat_plan_ds.Clear()
        seat_plan_ds.Dispose()
        seat_plan_ds = Nothing
        ' Drops any table held under this plan's name before SEAT_PLAN is copied to it, which is
        ' what lets OK on an existing name replace that plan.
        theDBClass.doMTProjectExecute("DROP TABLE [SEAT_PLAN_" & seat_plan_name + "]")
        lblAction.Text = "Migrating SEATING PLAN"
        Application.DoEvents()
        theDBClass.copyTableAndDataToNew("\MT_Dbases\MT_Project.mdb", "SEAT_PLAN", driveMap + "\MT_Dbases\MT_Project.mdb", "SEAT_PLAN_" & seat_plan_name)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error creating the SEAT_PLAN Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Cursor = Cursors.Default
            ProgressBar1.Visible = False
            lblAction.Visible = False
            Exit Sub
        End If
        frmMain.Form.mnuNewProject.Enabled = True
        frmMain.Form.mnuEditPlan.Enabled = True
        ' SC_SHOW_0 and SC_PKG are emptied and loaded the same way, each with its own adapter;
        ' sp_da is replaced here and now serves SC_Show_0.
        theDBClass.doMTProjectExecute("DELETE FROM SC_SHOW_0")
        sc_ds = New DataSet
        sp_da = New OleDbDataAdapter
        sc_ds = theDBClass.getMT_ProjectTbl_no_error(sp_da, "SELECT * FROM SC_Show_0")
        theDBClass.doMTProjectExecute("DELETE FROM SC_PKG")
        pkg_ds = New DataSet
        pkg_da = New OleDbDataAdapter
        pkg_ds = theDBClass.getMT_ProjectTbl_no_error(pkg_da, "SELECT * FROM SC_PKG")
        jj = 1
        ' Walks the seats one run at a time, where a run is consecutive indexes with the same Top
        ' inside one level. jj is each run's first seat and is moved past the run at the end.
        While jj < (2700 * (TotCap.SelectedIndex + 1))
            ' The row's Top divided by 14 and rounded to an Integer, plus 36 for each level before
            ' this one. A seat at Top 280 on the second level gets 20 + 36 = 56.
            section_id = ctlImage(jj).Top / 14
            i = jj
            population = 0
            ' idx and k both hold the level of jj, 0 to 3, so idx = k is true on entry; nextIdx
            ' takes the level of each following index and ends the run when it changes.
            If i > 8100 Then
                idx = 3
            ElseIf i > 5400 Then
                idx = 2
            ElseIf i > 2700 Then
                idx = 1
            Else
                idx = 0
            End If
            If jj > 8100 Then
                k = 3
            ElseIf jj > 5400 Then
                k = 2
            ElseIf jj > 2700 Then
                k = 1
            Else
                k = 0
            End If
            section_id += k * 36
            While ctlImage(i).Top = ctlImage(jj).Top And idx = k
                ' population counts the run's seats whose code is not 2, the same test used when
                ' the rows are written below.
                If Val(ctlImage(i).Tag.Substring(1, 1)) <> "2" Then population += 1
                i += 1
                If i > 8100 Then
                    nextIdx = 3
                ElseIf i > 5400 Then
                    nextIdx = 2
                ElseIf i > 2700 Then
                    nextIdx = 1
                Else
                    nextIdx = 0
                End If
                ' Also ends the run after the last seat of the last level, before ctlImage is read
                ' beyond the grid.
                If idx <> nextIdx OrElse i > (2700 * (TotCap.SelectedIndex + 1)) Then Exit While
            End While
            ' A run whose seats are all code 2 writes nothing. Otherwise a $COUNTER$ row goes
            ' first, named R plus the section number and the count, each padded to three digits:
            ' 70 seats in section 56 give R056_070.
            If population Then
                temp = sc_ds.Tables(0).NewRow()
                temp("Seats") = "R" & Format(section_id, "000") & "_" & Format(population, "000")
                temp("KnownAs") = "$COUNTER$"
                temp("Owner") = 0
                temp("PurchCategory") = 0
                temp("AmountPaid") = 0
                temp("PriceModel") = 0
                temp("AisleIndicator") = 0
                temp("SectionID") = 0
                sc_ds.Tables(0).Rows.Add(temp)
                temp = pkg_ds.Tables(0).NewRow()
                temp("Seats") = "R" & Format(section_id, "000") & "_" & Format(population, "000")
                temp("KnownAs") = "$COUNTER$"
                temp("PriceModel") = 0
                temp("AisleIndicator") = 0
                temp("SectionID") = 0
                pkg_ds.Tables(0).Rows.Add(temp)
                i = jj
                ' Walks the same run again from jj to write one row per counted seat into both
                ' tables, with PriceModel 1 and prModel as AisleIndicator.
                While ctlImage(i).Top = ctlImage(jj).Top And idx = k
                    If Val(ctlImage(i).Tag.Substring(1, 1)) <> "2" Then
                        temp = sc_ds.Tables(0).NewRow()
                        temp("Seats") = ctlImage(i).RC
                        temp("KnownAs") = ctlImage(i).KnownAs
                        temp("Owner") = 0
                        temp("PurchCategory") = 0
                        temp("AmountPaid") = 0
                        temp("PriceModel") = 1
                        temp("AisleIndicator") = ctlImage(i).prModel
                        temp("SectionID") = ctlImage(i).SectionID
                        sc_ds.Tables(0).Rows.Add(temp)
                        temp = pkg_ds.Tables(0).NewRow()
                        temp("Seats") = ctlImage(i).RC
                        temp("KnownAs") = ctlImage(i).KnownAs
                        temp("PriceModel") = 1
                        temp("AisleIndicator") = ctlImage(i).prModel
                        temp("SectionID") = ctlImage(i).SectionID
                        pkg_ds.Tables(0).Rows.Add(temp)
                        If i Mod 10 = 0 Then
                            ProgressBar1.Value += 1
                            If ProgressBar1.Value = ProgressBar1.Maximum Then
                                ProgressBar1.Value = 1
                            End If
                            lblAction.Text = i & " of " & (2700 * (TotCap.SelectedIndex + 1))
                            Application.DoEvents()
                        End If
                    End If
                    i += 1
                    If i > 8100 Then
                        nextIdx = 3
                    ElseIf i > 5400 Then
                        nextIdx = 2
                    ElseIf i > 2700 Then
                        nextIdx = 1
                    Else
                        nextIdx = 0
                    End If
                    If idx <> nextIdx OrElse i > (2700 * (TotCap.SelectedIndex + 1)) Then Exit While
                End While
                ' Both tables are pushed to the database after each run.
                If Not theDBClass.doMT_ProjectTblUpdate(sp_da, sc_ds) Then
                    MsgBox("There was an Error UPDATING the seating chart.." & vbCrLf & vbCrLf & theDBClass.DBErrorString, MsgBoxStyle.Critical, "Very Important!")
                    Me.Cursor = Cursors.Default
                    ProgressBar1.Visible = False
                    lblAction.Visible = False
                    Exit Sub
                End If
                If Not theDBClass.doMT_ProjectTblUpdate(pkg_da, pkg_ds) Then
                    MsgBox("There was an Error UPDATING the PKG seating chart.." & vbCrLf & vbCrLf & theDBClass.DBErrorString, MsgBoxStyle.Critical, "Very Important!")
                    Me.Cursor = Cursors.Default
                    ProgressBar1.Visible = False
                    lblAction.Visible = False
                    Exit Sub
                End If
            End If
            ' i already points past the run, whether or not anything was written, so the next run
            ' starts there.
            jj = i
        End While
        ' As with SEAT_PLAN, the old per-plan tables are dropped, and the freshly filled tables
        ' are copied under SC_<name>_0 and SC_PKG_<name>.
        theDBClass.doMTProjectExecute("DROP TABLE [SC_" & seat_plan_name + "_0]")
        theDBClass.doMTProjectExecute("DROP TABLE [SC_PKG_" & seat_plan_name + "]")
        ProgressBar1.Visible = False
        lblAction.Text = "Creating SC_SHOW_0"
        Application.DoEvents()
        theDBClass.copyTableAndDataToNew("\MT_Dbases\MT_Project.mdb", "SC_Show_0", driveMap + "\MT_Dbases\MT_Project.mdb", "SC_" & seat_plan_name & "_0")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error creating SC_" & seat_plan_name & "_0 from SC_Show_0 Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Cursor = Cursors.Default
            lblAction.Visible = False
            Exit Sub
        End If
        lblAction.Text = "Creating PKG Chart"
        Application.DoEvents()
        theDBClass.copyTableAndDataToNew("\MT_Dbases\MT_Project.mdb", "SC_PKG", driveMap + "\MT_Dbases\MT_Project.mdb", "SC_PKG_" & seat_plan_name)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error creating SC_PKG" & seat_plan_name & " from SC_PKG Table: " & theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Me.Cursor = Cursors.Default
            lblAction.Visible = False
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        ' The save counts as done only after all three copies have succeeded.
        WorkWasSaved = True
        MsgBox("This Seating Plan (" & seat_plan_name & ") Has Been Saved!")
        frmMain.Form.mnuPlan.Enabled = True
        lblAction.Visible = False

    End Sub

End Class
