Partial Public Class frmShows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records this instance in the `form` variable, which ExitButn_Click sets back to Nothing
    ''' after disposing the window.
    ''' </summary>
    Private Sub frmShows_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        form = Me

    End Sub

    Private Sub ExitButn_Click(sender As Object, e As System.EventArgs) Handles ExitButn.Click
        ' The plan menu on the main form is turned back on before this window is disposed. `form`
        ' is cleared last, so code that checks it sees no live instance once the window is gone.
        frmMain.Form.mnuPlan.Enabled = True
        Me.Dispose()
        form = Nothing

    End Sub

    ''' <summary>
    ''' Activated fires whenever the window regains focus. While comingBack is True, the reload is
    ''' skipped and the current selections stay as they are. Otherwise seat plans, ticket templates,
    ''' shows and the time lists are all rebuilt in that order.
    ''' </summary>
    Private Sub frmShows_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        If (comingBack = True) Then Exit Sub

        Dim a As Integer
        Dim b As DataSet
        Dim s1 As String
        Dim s2 As String
        Dim newStr2() As String

        ShowList.Items.Clear()
        thisShowsName = ""
        Frame2.Visible = False
        b = New DataSet
        b = theDBClass.getMT_ProjectTbl("SELECT * FROM [SeatPlans] ORDER BY [PlanName]")
        If (theDBClass.DBErrorString <> "") Then
            MsgBox("There was an error retrieving the MT_PROJECT SEAT PLANs: " & theDBClass.DBErrorString, vbOKOnly + vbInformation, "Sorry")
            Exit Sub
        End If
        ' If the dataset is null or has no rows, SeatPlanList gets no new entries, so the check
        ' below stops the reload.
        If (b Is Nothing = False) Then
            If (b.Tables(0).Rows.Count <> 0) Then
                For a = 0 To b.Tables(0).Rows.Count - 1
                    SeatPlanList.Items.Add(b.Tables(0).Rows(a).Item("PlanName"))
                Next a
                b.Clear()
                b.Dispose()
            End If
        End If
        ' At least one seat plan must exist. Exiting here leaves ShowList empty, because it was
        ' cleared above.
        If (SeatPlanList.Items.Count = 0) Then
            MsgBox("You must create at least one 'seating plan' before continuing here...", vbOKOnly + vbInformation, "Sorry")
            Exit Sub
        End If

        SeatPlanList.SelectedIndex = 0

        TicketTemplate.Items.Clear()
        ' Each template is stored as its name, 100 spaces, "|" and its anID, which pushes the ID
        ' out of sight in the list. UpdateShowButn_Click reads the ID back from the text after the
        ' last "|". For example, "Standard" with anID 3 gives "Standard" + spaces + "|3". Any
        ' template whose upper-cased name is "ENVELOPE TICKET" is left out.
        b = theDBClass.getGlbDataset("MT_Dbases\Tickets.mdb", "SELECT * FROM [TTemplateIDs] ORDER BY [anID]")
        For a = 0 To b.Tables(0).Rows.Count - 1
            If (UCase(b.Tables(0).Rows(a).Item("TicketTemplateName")) <> "ENVELOPE TICKET") Then
                TicketTemplate.Items.Add(b.Tables(0).Rows(a).Item("TicketTemplateName") & Space(100) & "|" & b.Tables(0).Rows(a).Item("anID"))
            End If
        Next
        b.Clear()
        b.Dispose()

        ' No template is preselected, so UpdateShowButn_Click refuses to save until the user picks
        ' one.
        TicketTemplate.SelectedIndex = -1
        ' Frame2 was hidden a few lines earlier, so this reset of the show-editing controls runs
        ' on every full reload.
        If (Frame2.Visible = False) Then
            thisShowsName = ""
            RemoveShowButn.Enabled = False
            UpdateShowButn.Enabled = False
            NewShowFrame.Visible = False
        End If

        ' Each theShows value has the form name_flag. The flag is the text after the last
        ' underscore and decides which extra tables a show owns (see RemoveShowButn_Click).
        b = theDBClass.getDataset(1, "theShows", "")
        If (theDBClass.DBErrorString <> "") Then
            MsgBox("There was an error retrieving the THE_SHOWs: " & theDBClass.DBErrorString, vbOKOnly + vbInformation, "Sorry")
            Exit Sub
        End If
        If (b Is Nothing = False) Then
            If (b.Tables(0).Rows.Count <> 0) Then
                For a = 0 To b.Tables(0).Rows.Count - 1
                    ' Splitting at the last underscore keeps underscores inside the show name.
                    ' Every value must contain at least one underscore, because LastIndexOf
                    ' returning -1 makes Substring(0, -1) invalid.
                    s1 = b.Tables(0).Rows(a).Item("TheShows")
                    s1 = s1.Substring(0, s1.LastIndexOf("_"))
                    s2 = b.Tables(0).Rows(a).Item("TheShows")
                    s2 = s2.Substring(s2.LastIndexOf("_") + 1)
                    ' The item becomes the padded name, then "|flag|showID". For example,
                    ' "My_Show_1" with showID 7 becomes "My_Show" + spaces + "|1|7". Split("|")
                    ' then yields the padded name, "1" and "7".
                    s1 = s1 & Space(100) & "|" & s2 & "|" & b.Tables(0).Rows(a).Item("showID")
                    ShowList.Items.Add(s1)
                Next a
            End If
        End If

        ' If the header already says "Add", the form stays in add mode. If there are no shows, the
        ' form switches to add mode and the fields are emptied. Otherwise the first show is
        ' selected.
        If (frmHeadLbl.Text.IndexOf("Add") <> -1) Then
            Frame2.Visible = False
        ElseIf (ShowList.Items.Count = 0) Then
            AddFrame.Visible = True
            frmHeadLbl.Text = "Add a New Show"
            SeatPlanList.Enabled = True
            ShowList.Visible = False
            AddNewShowtextBox.Visible = True
            Frame2.Visible = False
            NewShowFrame.Visible = False
            proofButn.Visible = False
            TicketNameText.Text = ""
            RemoveShowButn.Enabled = False
            UpdateShowButn.Enabled = False
            SSTF1.Text = ""
            SSTF2.Text = ""
            SSTF3.Text = ""
            SSTF4.Text = ""
            GoOnSaleText.Text = ""
        Else
            ' ignoreThis is set to -1 while the index is changed in code, and back to 0 before
            ' ShowList_SelectedIndexChanged is called directly. The direct call is therefore the
            ' one made with the flag cleared.
            ignoreThis = -1
            ShowList.SelectedIndex = 0
            ignoreThis = 0
            ShowList_SelectedIndexChanged(sender, e)
            newStr2 = ShowList.Items.Item(0).ToString.Split("|")
            ' A flag of "1" shows Frame2. The string is compared with the number 1 through VB's
            ' implicit conversion.
            If (newStr2(1) = 1) Then
                Frame2.Visible = True
            End If
            ' The trimmed name is used to build the table names in the other handlers (for example
            ' [name], SC_name_PerfID and PriceModels_name).
            thisShowsName = newStr2(0).Trim
        End If

        PerfDateAdd.Text = ""
        PerfDateMod.Text = ""
        ' Hours 8 through 22, each with :00 and :30, give 30 entries from 08:00 AM to 10:30 PM.
        ' The fixed date only gives CDate something to parse.
        For a = 8 To 22
            PerfTimeAdd.Items.Add(Format(CDate("01/01/09 " & a & ":00"), "hh:mm tt"))
            PerfTimeMod.Items.Add(Format(CDate("01/01/09 " & a & ":00"), "hh:mm tt"))
            PerfTimeAdd.Items.Add(Format(CDate("01/01/09 " & a & ":30"), "hh:mm tt"))
            PerfTimeMod.Items.Add(Format(CDate("01/01/09 " & a & ":30"), "hh:mm tt"))
        Next
        ' Index 24 is the :00 entry for hour 8 + 12 = 20, that is 08:00 PM, which becomes the
        ' default for a new performance.
        PerfTimeAdd.SelectedIndex = 24
        PerfTimeMod.SelectedIndex = -1

    End Sub


    Private Sub ShowNameExampleButn_Click(sender As Object, e As System.EventArgs) Handles ShowNameExampleButn.Click
        MsgBox("Example: You could name the show 'Forum', and have 'A Funny Thing Happened On The Way To The Forum' on the ticket.", vbOKOnly + vbInformation, "Example")
    End Sub

    Private Sub SSTFExampleButn_Click(sender As Object, e As System.EventArgs) Handles SSTFExampleButn.Click
        MsgBox("These are the specific text fields created for this show in the Ticket Editor such as a 'Presented By' acknowledgement.", vbOKOnly + vbInformation, "Example")
    End Sub

    Private Sub RemoveShowButn_Click(sender As Object, e As System.EventArgs) Handles RemoveShowButn.Click
        Dim newStr() As String
        Dim DS As DataSet
        Dim a As Integer

        ' The Yes/No result from MsgBox is compared with DialogResult.No, and only an explicit No
        ' cancels.
        Dim yes As DialogResult = MsgBox("You are about to remove all references to: " & thisShowsName & "...ARE YOU SURE?", vbYesNo + vbQuestion, "REMOVE A SHOW")
        If (yes = DialogResult.No) Then Exit Sub

        newStr = ShowList.Text.Split("|")
        ' Flag 1 shows own performance tables. For them, every SC_name_PerfID table is dropped
        ' first, then the theShows row and the show's four named tables. The PerfIDs are read from
        ' [name] before that table is dropped, so this order must stay.
        If (Val(newStr(1)) = 1) Then
            'REMOVE PERFORMANCES TABLES FIRST
            DS = New DataSet
            DS = theDBClass.getDataset(1, thisShowsName, "")
            If (theDBClass.DBErrorString <> "") Then
                MsgBox("There was an error retrieving this Show's Performances: " & theDBClass.DBErrorString, vbOKOnly + vbInformation, "Sorry")
                Exit Sub
            End If
            If (DS Is Nothing = False) Then
                If (DS.Tables(0).Rows.Count <> 0) Then
                    For a = 0 To DS.Tables(0).Rows.Count - 1
                        theDBClass.doProjectExecute("DROP TABLE [SC_" & thisShowsName & "_" & DS.Tables(0).Rows(a).Item("PerfID") & "];")
                    Next a
                    DS.Clear()
                    DS.Dispose()
                End If
            End If

            ' The theShows row is matched by its stored name with the flag suffix ("_1" here, "_0"
            ' in the other branch).
            theDBClass.doProjectExecute("DELETE FROM theShows WHERE [theShows]='" & thisShowsName & "_1'")

            theDBClass.doProjectExecute("DROP TABLE [" & thisShowsName & "];")
            theDBClass.doProjectExecute("DROP TABLE [SC_" & thisShowsName & "_0];")
            theDBClass.doProjectExecute("DROP TABLE [PriceModels_" & thisShowsName & "];")
            theDBClass.doProjectExecute("DROP TABLE [PrModelCategoryNames_" & thisShowsName & "];")

        Else
            ' A flag 0 show only has its theShows row to delete.
            theDBClass.doProjectExecute("DELETE FROM theShows WHERE [theShows]='" & thisShowsName & "_0'")
        End If
        ignoreThis = -1 ' Mono raises SelectedIndexChanged when the selected item is removed
        ShowList.Items.RemoveAt(ShowList.SelectedIndex)
        ' When the last show is removed, the form goes into the same add mode that the Activated
        ' handler uses for an empty list. Otherwise the first remaining show is selected and
        ' reloaded.
        If (ShowList.Items.Count = 0) Then
            thisShowsName = ""
            PerfList.Items.Clear()
            AddFrame.Visible = True
            frmHeadLbl.Text = "Add a New Show"
            SeatPlanList.Enabled = True
            AddNewShowtextBox.Visible = True
            ShowList.Visible = False
            Frame2.Visible = False
            NewShowFrame.Visible = False
            proofButn.Visible = False
            TicketNameText.Text = ""
            RemoveShowButn.Enabled = False
            UpdateShowButn.Enabled = False
            SSTF1.Text = ""
            SSTF2.Text = ""
            SSTF3.Text = ""
            SSTF4.Text = ""
            GoOnSaleText.Text = ""
        Else
            ignoreThis = -1
            ShowList.SelectedIndex = 0
            ignoreThis = 0
            ShowList_SelectedIndexChanged(sender, e)
        End If
    End Sub

    Private Sub UpdateShowButn_Click(sender As Object, e As System.EventArgs) Handles UpdateShowButn.Click
        Dim temp As Integer
        Dim newStr() As String
        ' Both the on-sale date and a template must be valid before any update is sent, so a
        ' failed check leaves the row unchanged.
        If (IsDate(GoOnSaleText.Text) = False) Then
            MsgBox("The GOES ON SALE Date appears invalid.", vbOKOnly + vbInformation, "Goes On Sale")
            GoOnSaleText.Focus()
            Exit Sub
        End If

        If (TicketTemplate.SelectedIndex = -1) Then
            MsgBox("Please select a Ticket Template.", vbOKOnly + vbInformation, "Goes On Sale")
            TicketTemplate.Focus()
            Exit Sub
        End If
        newStr = ShowList.Text.Split("|")
        ' The template ID is the text after the last "|" of the chosen template (see the Activated
        ' handler). VB converts it to an Integer when it is assigned to temp.
        temp = TicketTemplate.Text.Substring(TicketTemplate.Text.LastIndexOf("|") + 1)
        ' The two branches differ only in the "_1" or "_0" suffix used to match the theShows row.
        ' The suffix follows the flag of the selected show.
        If (newStr(1) = 1) Then
            ' Single quotes in ticket names and fields are doubled so they stay inside the SQL
            ' string literal.
            theDBClass.doProjectExecute("UPDATE theShows SET [ShowTicketTemplateID]=" & temp & ", [ShowTicketName]='" & TicketNameText.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_1'")
            theDBClass.doProjectExecute("UPDATE theShows SET [ShowTicketField1]='" & SSTF1.Text.Replace("'", "''") & "',[ShowTicketField2]='" & SSTF2.Text.Replace("'", "''") & "', [ShowTicketField3]='" & SSTF3.Text.Replace("'", "''") & "', [ShowTicketField4]='" & SSTF4.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_1'")
            ' The date is written in invariant MM/dd/yyyy HH:mm:ss form inside # delimiters. This
            ' keeps the month and day order the same whatever the machine's culture is.
            theDBClass.doProjectExecute("UPDATE theShows SET [GoesOnSale]=#" & CDate(GoOnSaleText.Text).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "# WHERE [theShows]='" & thisShowsName & "_1'")
            ' Concatenating a Boolean inserts the text True or False as the column value.
            theDBClass.doProjectExecute("UPDATE theShows SET [useALWAYSFEE]=" & AlwaysOptionE.Checked & " WHERE [theShows]='" & thisShowsName & "_1'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetLine1]='" & txtIntDispL1.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_1'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetLine2]='" & txtIntDispL2.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_1'")
            ' Unlike the other text fields, quotes are removed from the group fields instead of
            ' doubled.
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetGroup1]='" & txtShowGroup1.Text.Replace("'", "") & "' WHERE [theShows]='" & thisShowsName & "_1'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetGroup2]='" & txtShowGroup2.Text.Replace("'", "") & "' WHERE [theShows]='" & thisShowsName & "_1'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetGroup3]='" & txtShowGroup3.Text.Replace("'", "") & "' WHERE [theShows]='" & thisShowsName & "_1'")
        Else
            theDBClass.doProjectExecute("UPDATE theShows SET [ShowTicketTemplateID]=" & temp & ", [ShowTicketName]='" & TicketNameText.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [ShowTicketField1]='" & SSTF1.Text.Replace("'", "''") & "',[ShowTicketField2]='" & SSTF2.Text.Replace("'", "''") & "', [ShowTicketField3]='" & SSTF3.Text.Replace("'", "''") & "', [ShowTicketField4]='" & SSTF4.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [GoesOnSale]=#" & CDate(GoOnSaleText.Text).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "# WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [useALWAYSFEE]=" & AlwaysOptionE.Checked & " WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetLine1]='" & txtIntDispL1.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetLine2]='" & txtIntDispL2.Text.Replace("'", "''") & "' WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetGroup1]='" & txtShowGroup1.Text.Replace("'", "") & "' WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetGroup2]='" & txtShowGroup2.Text.Replace("'", "") & "' WHERE [theShows]='" & thisShowsName & "_0'")
            theDBClass.doProjectExecute("UPDATE theShows SET [InternetGroup3]='" & txtShowGroup3.Text.Replace("'", "") & "' WHERE [theShows]='" & thisShowsName & "_0'")
        End If
        MsgBox("Update Complete!", vbOKOnly + vbInformation, "Show/Performance info updated.")
    End Sub

    Private Sub PerfList_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles PerfList.SelectedIndexChanged
        Dim newStr2 As String
        Dim newStr() As String
        Dim i As Integer
        Dim DS As DataSet

        ' Clearing or removing the list selection raises this event with no item selected, so the
        ' handler does nothing.
        If (PerfList.SelectedItem Is Nothing = True) Then Exit Sub

        ' Item text is the display date, "|" and then the PerfID. Substring(3) drops the first
        ' three characters, which is the weekday abbreviation in the "ddd MMM dd, yyyy  hh:mm tt"
        ' form compared in UpdatePerfButn_Click.
        newStr = PerfList.SelectedItem.ToString.Split("|")
        newStr2 = newStr(0).Trim

        PerfDateMod.Text = Format(CDate(newStr2.Substring(3)), "MM/dd/yy")
        newStr2 = Format(CDate(newStr2.Substring(3)), "hh:mm tt")
        ' The performance time must match one of the half-hour entries. If none matches, i ends at
        ' Items.Count, which is outside the valid index range.
        For i = 0 To PerfTimeMod.Items.Count - 1
            If (newStr2 = PerfTimeMod.Items(i)) Then Exit For
        Next
        PerfTimeMod.SelectedIndex = i

        PerfDateMod.Enabled = True
        PerfTimeMod.Enabled = True
        UpdatePerfButn.Enabled = True
        RemovePerfButn.Enabled = True

        DS = New DataSet
        newStr = PerfList.SelectedItem.ToString.Split("|")
        DS = theDBClass.getDatasetSubset(1, "SELECT * FROM [" & thisShowsName & "] WHERE [PerfID]=" & newStr(1), "")
        If (theDBClass.DBErrorString <> "") Then
            MsgBox("There was an error retrieving this Show's Performance Info: " & theDBClass.DBErrorString, vbOKOnly + vbInformation, "Sorry")
            Exit Sub
        End If
        ' The checkbox is cleared first, so if no row is found for the PerfID it stays unchecked.
        MODGAChk.Checked = False
        If (DS Is Nothing = False) Then
            If (DS.Tables(0).Rows.Count <> 0) Then
                MODGAChk.Checked = DS.Tables(0).Rows(0).Item("GeneralAdmission")
                DS.Clear()
                DS.Dispose()
            End If
        End If

    End Sub

    Private Sub RemovePerfButn_Click(sender As Object, e As System.EventArgs) Handles RemovePerfButn.Click
        Dim newStr() As String
        newStr = PerfList.Text.Split("|")

        Dim yes As DialogResult = MsgBox("You are about to remove all references to this performance: " & newStr(0).Trim & "...ARE YOU SURE?", vbYesNo, "REMOVE A SHOW'S PERFORMANCE")
        If (yes = DialogResult.No) Then Exit Sub

        ' The performance's seat table SC_name_PerfID is dropped, and its row is deleted from the
        ' show's own table.
        theDBClass.doProjectExecute("DROP TABLE [SC_" & thisShowsName & "_" & newStr(1) & "];")
        theDBClass.doProjectExecute("DELETE FROM [" & thisShowsName & "] WHERE [PerfID]=" & newStr(1))

        PerfList.Items.RemoveAt(PerfList.SelectedIndex)
        MsgBox("Performance Removed!", vbOKOnly + vbInformation, "Show/Performance info updated.")
        ' Running the show selection handler again rebuilds the displayed state after the item is
        ' removed.
        ShowList_SelectedIndexChanged(sender, e)
    End Sub

    Private Sub UpdatePerfButn_Click(sender As Object, e As System.EventArgs) Handles UpdatePerfButn.Click
        Dim yes As DialogResult
        Dim i As Integer
        Dim DS As DataSet

        ' This format, with two spaces before the time, must match the item text so the duplicate
        ' check can compare strings exactly.
        Dim newStr2 As String = Format(CDate(PerfDateMod.Text & " " & PerfTimeMod.Text), "ddd MMM dd, yyyy  hh:mm tt")
        For i = 0 To PerfList.Items.Count - 1
            ' The performance being modified may keep its own date and time.
            If i <> PerfList.SelectedIndex AndAlso newStr2 = PerfList.Items(i).ToString.Split("|"c)(0).Trim Then
                MsgBox("This Performance (" & newStr2 & ") ALREADY EXISTS!", vbOKOnly, "Please Try Again.")
                PerfDateMod.Focus()
                Exit Sub
            End If
        Next

        yes = MsgBox("BE AWARE that modifying a performance's date/time" & vbCrLf & "if tickets have already been sold in the original performance," & vbCrLf & "WILL cause inaccuracies and/or runtime errors when running REPORTS" & vbCrLf & "that contain the modified performance." & vbCrLf & vbCrLf & "To accomplish your objective successfully, please contact Sourcecode for assistance." & vbCrLf & vbCrLf & "Press 'OK' to continue anyway.", vbOKCancel + vbCritical, "Are You Sure?")
        If (yes = DialogResult.Cancel) Then Exit Sub

        Dim newStr() As String = PerfList.Text.Split("|")
        ' The date literal is built straight from the date and time text boxes. The date box is
        ' filled in MM/dd/yy form when a performance is selected.
        theDBClass.doProjectExecute("UPDATE [" & thisShowsName & "] SET [GeneralAdmission]=" & MODGAChk.Checked & ",[Performances]=#" & PerfDateMod.Text & " " & PerfTimeMod.Text & "# WHERE [PerfID]=" & newStr(1))
        DS = New DataSet
        ' A Count query returns one row, so the branch below runs whenever the query succeeds,
        ' even when theCount is 0. In that case the UPDATE matches no rows.
        DS = theDBClass.getDatasetSubset(1, "SELECT Count(FullShowName) as theCount FROM [Financials] where [FullShowName]='SC_" & thisShowsName & "_" & newStr(1) & "'", "")
        If (theDBClass.DBErrorString <> "") Then
            MsgBox("There was an error retrieving any SOLD SEATS for a Perf Update: " & theDBClass.DBErrorString, vbOKOnly + vbInformation, "Sorry")
            Exit Sub
        End If
        If (DS Is Nothing = False) Then
            If (DS.Tables(0).Rows.Count <> 0) Then
                ' Financials stores the performance text with one space before the time and no
                ' space before AM/PM. This differs from the list format used above.
                theDBClass.doProjectExecute("UPDATE [Financials] SET [Performance]='" & Format(CDate(PerfDateMod.Text & " " & PerfTimeMod.Text), "ddd MMM dd, yyyy hh:mmtt") & "' where [FullShowName]='SC_" & thisShowsName & "_" & newStr(1) & "'")
                DS.Clear()
                DS.Dispose()
                DS = Nothing
            End If
        End If

        MsgBox("Performance Updated!", vbOKOnly + vbInformation, "Show/Performance info updated.")
        ' Running the show selection handler again rebuilds the displayed state with the new date
        ' and time.
        ShowList_SelectedIndexChanged(sender, e)
    End Sub

End Class
