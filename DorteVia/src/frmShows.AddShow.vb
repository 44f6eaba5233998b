Partial Public Class frmShows
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a performance to the selected show. It checks the input and rejects a duplicate time,
    ''' inserts a row into the show's own table (named by thisShowsName), and reads MAX(PerfID) back
    ''' as the new row's id. It then copies the scan table SC_&lt;show&gt;_0 to
    ''' SC_&lt;show&gt;_&lt;id&gt; and appends a list entry. The insert has to come before the MAX
    ''' query, because the id is never returned by the insert itself.
    ''' </summary>
    Private Sub AddPerfButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPerfButn.Click
        If ShowList.SelectedIndex = -1 Then
            MsgBox("Please select a SHOW!", MsgBoxStyle.Information, "Add Performance")
            ShowList.Focus()
            Exit Sub
        End If
        ' Only the date text is checked. The date joined with PerfTimeAdd.Text must also parse,
        ' for the CDate calls below.
        If Not IsDate(PerfDateAdd.Text) Then
            MsgBox("Please re-enter the Performance Date as: MM/DD/YY", MsgBoxStyle.Exclamation, "Entry Error")
            PerfDateAdd.Focus()
            Exit Sub
        End If
        Dim I As Integer
        ' Each list entry's visible part is compared as trimmed text with the new date and time in
        ' the same format: short weekday, short month, day, four-digit year, two spaces, then
        ' 12-hour time with AM/PM. Two performances at the same minute therefore count as
        ' duplicates.
        For I = 0 To PerfList.Items.Count - 1
            ' An entry is the date and time, padding, then "|" and the PerfID.
            If PerfList.Items(I).ToString.Split("|"c)(0).Trim = Format(CDate(PerfDateAdd.Text & " " & PerfTimeAdd.Text), "ddd MMM dd, yyyy  hh:mm tt") Then
                MsgBox("This Performance already exists...", MsgBoxStyle.OkOnly, "Sorry")
                Exit Sub
            End If
        Next
        ' Clears the modify-side inputs so that they do not refer to an older selection while the
        ' add runs.
        PerfDateMod.Text = ""
        MODGAChk.Checked = False
        ' The WAIT caption and the disabled button block a second click during the database work.
        ' Both are restored on the error exit below and at the end. The insert that follows writes
        ' the date in invariant MM/dd/yyyy HH:mm:ss form between # marks, and it writes the
        ' General Admission box as True or False text.
        AddPerfButn.Text = "WAIT"
        AddPerfButn.Enabled = False
        ' --------------------------------  NEW PERFORMANCE RECORD ------------------------------------
        theDBClass.doProjectExecute("INSERT INTO [" & thisShowsName & "] ([Performances],[GeneralAdmission])" & _
                                " VALUES (#" & CDate(PerfDateAdd.Text & " " & PerfTimeAdd.Text).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#, " & ADDGAChk.Checked & ")")
        ' --------------------------------  GET NEW NUMBER ----------------------------------
        Dim theDS = New DataSet
        ' MAX(PerfID) is taken to be the row just inserted. With no other writer in between, this
        ' is the new performance's id.
        theDS = theDBClass.getDatasetSubset(1, "SELECT MAX(PerfID) as theMAX FROM [" & thisShowsName & "]", "")
        ' A non-empty DBErrorString means the query failed. The button comes back, but the row
        ' inserted above stays in the table with no list entry and no scan table.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the New Performance ID: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            AddPerfButn.Text = "ADD"
            AddPerfButn.Enabled = True
            Exit Sub
        End If
        ' With no dataset or no rows, no scan table is copied and nothing is listed. The button is
        ' still restored, and proofButn is still shown.
        If Not theDS Is Nothing Then
            If theDS.Tables(0).Rows.Count <> 0 Then
                ' --------------------------------  COPY NEW PERFORMANCE SCAN TABLE -----------------------------------------------------
                theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "SC_" & thisShowsName & "_0", _
                                              driveMap & "\Projects\" & thisProject & ".mdb", "SC_" & thisShowsName & "_" & theDS.Tables(0).Rows(0).Item("theMAX"))
                ' ---------------------------  ADD NEW PERFORMANCE TO LIST --------------------------------------------------------------------
                PerfList.Items.Add(Format(CDate(PerfDateAdd.Text & " " & PerfTimeAdd.Text), "ddd MMM dd, yyyy  hh:mm tt") & Space(100) & _
                               "|" & theDS.Tables(0).Rows(0).Item("theMAX"))
                ' The new entry has the same layout as those loaded by
                ' ShowList_SelectedIndexChanged: display text, 100 spaces of padding, then "|" and
                ' the PerfID. The duplicate check above and the other handlers split on that "|".
                theDS.Clear()
                theDS.Dispose()
            End If
        End If
        AddPerfButn.Text = "ADD"
        AddPerfButn.Enabled = True
        ' proofButn becomes visible once an add has been tried, matching how
        ' ShowList_SelectedIndexChanged shows it for shows that already have price models.
        proofButn.Visible = True
    End Sub

    ''' <summary>
    ''' Creates a new show. It runs a chain of input checks, then rejects a name already stored in
    ''' theShows. It inserts the theShows row and copies the template tables the show needs: its
    ''' performance table, its SCAN table, the seat plan tables, its SC_&lt;SHOW&gt;_0 scan table
    ''' and its price model tables. Last, it lists and selects the show without running the
    ''' selection handler. Every check exits before anything is written, so a failed check leaves
    ''' the database unchanged.
    ''' </summary>
    Private Sub AddShowButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddShowButn.Click
        If Not IsDate(GoOnSaleText.Text) Then
            MsgBox("The 'GOES ON SALE' date appears improper.", vbExclamation, "Sorry")
            GoOnSaleText.Focus()
            Exit Sub
        End If
        ' The name is capped at 32 characters. A longer display name belongs in the ticket name
        ' field, which allows up to 49.
        If AddNewShowtextBox.Text.Length > 32 Then
            MsgBox("The Show Name you have chosen is too long..." & vbNewLine & vbNewLine & "Remember, this name field is really for 'internal use' " &
                   "and you may use the 'Name is it will appear on the ticket' area as well as being creative with ticket templates for really long names." &
                   vbNewLine & "E.G. this field could contain 'JOSEPH' when the show's actual name might be 'Joseph and the Technicolor Dreamcoat -- " &
                   "The Broadway Revival Starring Walter Winchell'" & vbNewLine & "What your Box Office staff will see in the selinng dropdown list is " &
                   "'Joseph' -- Your PATRONS will see the full name.", vbExclamation, "Sorry")
            AddNewShowtextBox.Focus()
            Exit Sub
        End If
        ' Runs after the length check, so an empty name reaches this message.
        If AddNewShowtextBox.Text = "" Then
            MsgBox("Please enter a SHOW NAME.", vbExclamation, "Sorry")
            AddNewShowtextBox.Focus()
            Exit Sub
        End If
        ' A False result from NoneOfTheseChars rejects the text. The characters it refuses are the
        ' ones listed in the message.
        If NoneOfTheseChars(AddNewShowtextBox.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Show Name!", _
           MsgBoxStyle.Information, "Sorry")
            AddNewShowtextBox.Focus()
            Exit Sub
        End If
        ' The ticket name gets the same character check, because it is written into the theShows
        ' insert below.
        If NoneOfTheseChars(TicketNameText.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Show Name!", _
           MsgBoxStyle.Information, "Sorry")
            AddNewShowtextBox.Focus()
            Exit Sub
        End If
        If SeatPlanList.SelectedIndex = -1 Then
            MsgBox("Please choose which 'Seat Plan' should be applied to this show", _
                       MsgBoxStyle.Information, "Sorry")
            SeatPlanList.Focus()
            Exit Sub
        End If
        ' thisShowsPlan is set here, before the remaining checks. It therefore changes even when a
        ' later check exits.
        thisShowsPlan = SeatPlanList.Text
        ' ---------------  IF ON ASSIGN PRICES ---------------------
        Dim thisStr As String = AddNewShowtextBox.Text
        Dim theStr() As String
        ' Only the part before any "|" is compared. "SHOW", in any letter case and with
        ' surrounding spaces trimmed, is refused as a show name.
        theStr = thisStr.Split("|")
        If theStr(0).Trim.ToUpper = "SHOW" Then
            MsgBox("The Show's name may not be 'SHOW'...", vbOKOnly, "Sorry")
            AddNewShowtextBox.Focus()
            Exit Sub
        End If
        ' ________________________  NO ILLEGAL CHARACTERS ALLOWED -----------------------
        If NoneOfTheseChars(AddNewShowtextBox.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the SHOW NAME", _
           MsgBoxStyle.Information, "Sorry")
            AddNewShowtextBox.Focus()
            Exit Sub
        End If
        ' Allows at most 49 characters. The fallback below copies the show name, which is capped
        ' at 32, so that path always fits.
        If Len(TicketNameText.Text) > 49 Then
            MsgBox("The Show Name to appear on the ticket must be less than 50 characters...", vbOKOnly, "Sorry")
            TicketNameText.Focus()
            Exit Sub
        End If

        ' The four show-specific text fields are checked in turn, each stopping at the first
        ' failure and focusing the box that failed.
        If NoneOfTheseChars(SSTF1.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Show-Specific Text Fields", _
           MsgBoxStyle.Information, "Sorry")
            SSTF1.Focus()
            Exit Sub
        End If
        If NoneOfTheseChars(SSTF2.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Show-Specific Text Fields", _
           MsgBoxStyle.Information, "Sorry")
            SSTF2.Focus()
            Exit Sub
        End If
        If NoneOfTheseChars(SSTF3.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Show-Specific Text Fields", _
           MsgBoxStyle.Information, "Sorry")
            SSTF3.Focus()
            Exit Sub
        End If
        If NoneOfTheseChars(SSTF4.Text) = False Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}," & _
                   " ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Show-Specific Text Fields", _
           MsgBoxStyle.Information, "Sorry")
            SSTF4.Focus()
            Exit Sub
        End If

        ' A template must be chosen. Its list text carries the template id after a "|", and the
        ' theShows insert below takes the id from there.
        If TicketTemplate.SelectedIndex = -1 Then
            MsgBox("Please select a Ticket Template from the list...", MsgBoxStyle.Information, "Sorry")
            TicketTemplate.Focus()
            Exit Sub
        End If
        ' An empty ticket name prompts the user. No leaves without writing anything; Yes copies
        ' the show name into the ticket name field.
        If TicketNameText.Text = "" Then
            Dim reply As DialogResult = MsgBox("You have left the Show's Ticket appearance text empty. Should I " & _
                                               "just use the '" & AddNewShowtextBox.Text & "'?", _
                vbQuestion + vbYesNo, "Use " & AddNewShowtextBox.Text & " ?")
            If reply = DialogResult.No Then
                Exit Sub
            Else
                TicketNameText.Text = AddNewShowtextBox.Text
            End If
        End If
        ' -----------------------------------------------  DOES THIS SHOW NAME ALREADY EXIST -----------------------
        Dim theDS As New DataSet
        ' Names in theShows carry a "_0" or "_1" suffix, so both forms are looked up. A new name
        ' clashes with an existing show whichever suffix it was stored with.
        theDS = theDBClass.getDataset(1, "theShows", " WHERE ([theShows]='" & AddNewShowtextBox.Text & "_0' or " & _
                                      "[theShows]='" & AddNewShowtextBox.Text & "_1')")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving SHOW Info: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        End If
        ' A missing dataset with no error text is treated as no duplicate, and creation goes
        ' ahead.
        If Not theDS Is Nothing Then
            If theDS.Tables(0).Rows.Count <> 0 Then
                MsgBox("A show with this name already exists!...", vbInformation, "Sorry")
                theDS.Clear()
                theDS.Dispose()
                Exit Sub
            End If
        End If
        ' The performance inputs are enabled here, but AddPerfButn_Click still needs the show
        ' selected in ShowList.
        PerfDateAdd.Enabled = True
        PerfTimeAdd.Enabled = True
        AddPerfButn.Enabled = True
        ' ---------------  IF ON ASSIGN PRICES ---------------------
        thisStr = TicketTemplate.SelectedItem.ToString
        theStr = thisStr.Split("|")
        ' The show is stored as "<name>_0". The _0 suffix is the same flag that shows up in the
        ' ShowList entry added at the end. GoesOnSale uses the invariant # date literal form, and
        ' the Boolean for UseALWAYSFee is joined in as True or False text. Single quotes are
        ' doubled in the plan name and internet lines, and simply removed from the group fields.
        theDBClass.doProjectExecute("INSERT INTO [theShows] ([theShows],[ShowTicketName],[ShowTicketTemplateID],[SeatPlanName]," & _
                                "[ShowTicketField1],[ShowTicketField2],[ShowTicketField3],[ShowTicketField4],[GoesOnSale],[UseALWAYSFee], " & _
                                "[InternetLine1], [InternetLine2], [InternetGroup1], [InternetGroup2], [InternetGroup3]) " & _
                                "VALUES ('" & AddNewShowtextBox.Text & "_0', '" & TicketNameText.Text & "', '" & _
                                theStr(1) & "', '" & SeatPlanList.Text.Replace("'", "''") & "', " & "'" & SSTF1.Text & "', " & _
                                "'" & SSTF2.Text & "', '" & SSTF3.Text & "', '" & SSTF4.Text & "', #" & CDate(GoOnSaleText.Text).ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#, " & _
                                AlwaysOptionE.Checked & ",'" & txtIntDispL1.Text.Replace("'", "''") & "','" & txtIntDispL2.Text.Replace("'", "''") & "','" & _
                                txtShowGroup1.Text.Replace("'", "") & "','" & txtShowGroup2.Text.Replace("'", "") & _
                                "','" & txtShowGroup3.Text.Replace("'", "") & "')")
        ' The caption and enabled state are put back near the end, once all the copies have run.
        AddShowButn.Text = "WAIT"
        AddShowButn.Enabled = False
        ' --------------------------------  COPY TICKET TEMPLATE -----------------------------------------------------
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "MT_Show", _
                                         driveMap & "\Projects\" & thisProject & ".mdb", AddNewShowtextBox.Text)
        ' --------------------------------  GET NEW NUMBER ----------------------------------
        Dim theMax As Integer
        ' The MT_Show copy just above creates the table named after the show. AddPerfButn_Click
        ' inserts into that table, and ShowList_SelectedIndexChanged reads performances from it.
        ' MAX(ShowID) is read back here as the id of the row inserted above.
        theDS = theDBClass.getDatasetSubset(1, "SELECT MAX(ShowID) as theMAX FROM [theShows]", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the latest SHOW ID: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        End If
        If Not theDS Is Nothing Then
            If theDS.Tables(0).Rows.Count <> 0 Then
                ' A null MAX becomes 1. If no dataset or no row comes back, theMax keeps its
                ' default of 0, and the next copy creates SCAN_00. The "00" format pads small ids:
                ' 7 gives SCAN_07, while 123 gives SCAN_123.
                theMax = IIf(IsDBNull(theDS.Tables(0).Rows(0).Item("theMAX")), 1, theDS.Tables(0).Rows(0).Item("theMAX"))
                theDS.Clear()
                theDS.Dispose()
                theDS = Nothing
            End If
        End If
        ' --------------------------------  COPY NEW SHOW SCAN TABLE -----------------------------------------------------
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "SCAN", _
                                         driveMap & "\Projects\" & thisProject & ".mdb", "SCAN_" & Format(theMax, "00"))
        ' --------------------------------  As long as the SEAT PLAN isn't OPEN... -----------------------------------------------------
        theDS = theDBClass.getDatasetSubset(1, "SELECT planname FROM [seatplans] where [planname]='" & SeatPlanList.Text.Replace("'", "''") & "'", "")
        ' Looks the chosen plan up in the project's seatplans table. The insert further down
        ' stores plan names in upper case.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the planName: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        End If
        ' --------------------------------  ONLY IF IT DOESN'T ALREADY EXIST -----------------------------------------------------
        If Not theDS Is Nothing Then
            If theDS.Tables(0).Rows.Count <> 0 Then
                theDS.Clear()
                theDS.Dispose()
                theDS = Nothing
            Else
                theDBClass.copyTableAndDataToNew("MT_DBases\MT_Project.mdb", "SC_" & UCase(SeatPlanList.Text) & "_0", _
                                                 driveMap & "\Projects\" & thisProject & ".mdb", "SC_" & UCase(SeatPlanList.Text) & "_0")
                theDBClass.copyTableAndDataToNew("MT_DBases\MT_Project.mdb", "SC_PKG_" & SeatPlanList.Text, _
                                                 driveMap & "\Projects\" & thisProject & ".mdb", "SC_PKG_" & SeatPlanList.Text)
                theDBClass.doProjectExecute("INSERT INTO [seatPlans] ([planName])" &
                                            " VALUES ('" & UCase(SeatPlanList.Text).Replace("'", "''") & "')")
            End If
        Else
            theDBClass.copyTableAndDataToNew("MT_DBases\MT_Project.mdb", "SC_" & UCase(SeatPlanList.Text) & "_0", _
                                             driveMap & "\Projects\" & thisProject & ".mdb", "SC_" & UCase(SeatPlanList.Text) & "_0")
            theDBClass.copyTableAndDataToNew("MT_DBases\MT_Project.mdb", "SC_PKG_" & SeatPlanList.Text, _
                                             driveMap & "\Projects\" & thisProject & ".mdb", "SC_PKG_" & SeatPlanList.Text)
            theDBClass.doProjectExecute("INSERT INTO [seatPlans] ([planName])" &
                                        " VALUES ('" & UCase(SeatPlanList.Text).Replace("'", "''") & "')")
        End If
        '____________________  END OF ONLY DO IF SEAT PLAN DOESN'T EXIST-----------------

        '_________  RIGHT HERE COPY OVER THE SEAT SCAN PLAN_0 TO SC OF NEW SHOW NAME ----------------------------------------------
        theDBClass.copyTableAndDataToNew("MT_DBases\MT_Project.mdb", "SC_" & UCase(SeatPlanList.Text) & "_0", _
                                                 driveMap & "\Projects\" & thisProject & ".mdb", _
                                                 "SC_" & UCase(AddNewShowtextBox.Text) & "_0")

        ' --------------------------------  COPY PRICE MODELS SETUPS -----------------------------------------------------
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "PriceModels", _
                                         driveMap & "\Projects\" & thisProject & ".mdb", "PriceModels_" & AddNewShowtextBox.Text)
        ' Each show gets its own PriceModels_<name> and PrModelCategoryNames_<name> tables, copied
        ' from the project's base tables. The SC_<SHOW>_0 table copied just before, from the
        ' plan's template, is the source that AddPerfButn_Click copies for every new performance.
        theDBClass.copyTableAndDataToNew("Projects\" & thisProject & ".mdb", "PrModelCategoryNames", _
                                         driveMap & "\Projects\" & thisProject & ".mdb", "PrModelCategoryNames_" & AddNewShowtextBox.Text)
        ' A new show has no performances yet, so the list from any earlier selection is cleared.
        PerfList.Items.Clear()
        MsgBox("Please proceed with PRICE MODELS...", MsgBoxStyle.Information, "New Show Added !")
        AddShowButn.Text = "ADD"
        AddShowButn.Enabled = True

        ' ignoreThis is non-zero only around the selection below. It makes
        ' ShowList_SelectedIndexChanged exit at once, so selecting the new entry loads no database
        ' rows and shows no price model message. The entry has the form name, padding, "|0|",
        ' ShowID, where 0 is the flag that the selection handler reads as "no price models yet".
        ignoreThis = -1
        ShowList.Items.Add(AddNewShowtextBox.Text & Space(100) & "|0|" & theMax)
        thisShowsName = AddNewShowtextBox.Text
        ShowList.SelectedIndex = ShowList.Items.Count - 1
        ignoreThis = 0
        ' The form switches from add mode to the remove/modify layout, with the new show selected.
        ShowList.Visible = True
        AddNewShowtextBox.Visible = False
        NewShowFrame.Visible = True
        AddFrame.Visible = False
        frmHeadLbl.Text = "Remove / Modify SHOWS"
        RemoveShowButn.Enabled = True
        UpdateShowButn.Enabled = True
    End Sub

    ''' <summary>
    ''' Loads the chosen show's details and performances. A ShowList entry is the name, padding,
    ''' "|", a flag and "|", then the ShowID. The trimmed name becomes thisShowsName, which is also
    ''' the performance table name. The ShowID is placed unquoted in the WHERE clause.
    ''' </summary>
    Private Sub ShowList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowList.SelectedIndexChanged
        ' Any non-zero ignoreThis skips the whole reload. AddShowButn_Click sets it while it
        ' selects its newly added entry.
        If ignoreThis <> 0 Then Exit Sub
        AddShowButn.Enabled = True
        UpdateShowButn.Enabled = True
        RemoveShowButn.Enabled = True
        RemovePerfButn.Enabled = False
        UpdatePerfButn.Enabled = False
        Dim thisStr As String = ShowList.Text
        Dim theStr() As String = thisStr.Split("|")
        thisShowsName = theStr(0).Trim
        ' --------------------------------  GET THIS SHOW'S INFO -----------------------------------------------------
        Dim theDS As New DataSet
        theDS = theDBClass.getDataset(1, "theShows", " WHERE [ShowID]=" & theStr(2))
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving this Show's Info: " & theDBClass.DBErrorString, vbInformation, "Sorry")
            Exit Sub
        End If
        If Not theDS Is Nothing Then
            If theDS.Tables(0).Rows.Count <> 0 Then
                Dim I As Integer
                TicketNameText.Text = theDS.Tables(0).Rows(0).Item("ShowTicketName")
                ' Null columns become empty text so the text boxes never receive DBNull.
                SSTF1.Text = IIf(theDS.Tables(0).Rows(0).Item("ShowTicketField1") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("ShowTicketField1"))
                SSTF2.Text = IIf(theDS.Tables(0).Rows(0).Item("ShowTicketField2") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("ShowTicketField2"))
                SSTF3.Text = IIf(theDS.Tables(0).Rows(0).Item("ShowTicketField3") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("ShowTicketField3"))
                SSTF4.Text = IIf(theDS.Tables(0).Rows(0).Item("ShowTicketField4") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("ShowTicketField4"))
                txtIntDispL1.Text = IIf(theDS.Tables(0).Rows(0).Item("InternetLine1") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("InternetLine1"))
                txtIntDispL2.Text = IIf(theDS.Tables(0).Rows(0).Item("InternetLine2") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("InternetLine2"))
                txtShowGroup1.Text = IIf(theDS.Tables(0).Rows(0).Item("InternetGroup1") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("InternetGroup1"))
                txtShowGroup2.Text = IIf(theDS.Tables(0).Rows(0).Item("InternetGroup2") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("InternetGroup2"))
                txtShowGroup3.Text = IIf(theDS.Tables(0).Rows(0).Item("InternetGroup3") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("InternetGroup3"))
                GoOnSaleText.Text = IIf(theDS.Tables(0).Rows(0).Item("GoesOnSale") Is DBNull.Value, "", theDS.Tables(0).Rows(0).Item("GoesOnSale"))
                AlwaysOptionD.Checked = True
                AlwaysOptionE.Checked = theDS.Tables(0).Rows(0).Item("useALWAYSFEE")
                ' The first seat plan item that equals the stored SeatPlanName is selected. If
                ' none matches, the earlier selection stays, and thisShowsPlan takes whatever that
                ' is.
                For I = 0 To SeatPlanList.Items.Count - 1
                    If SeatPlanList.Items(I) = theDS.Tables(0).Rows(0).Item("SeatPlanName") Then
                        SeatPlanList.SelectedIndex = I
                        Exit For
                    End If
                Next
                thisShowsPlan = SeatPlanList.Text
                ' Each template item ends in "|" and its numeric id, which is read after the last
                ' "|". CInt throws if that tail is not a number.
                For I = 0 To TicketTemplate.Items.Count - 1
                    Dim XID As Integer = CInt(TicketTemplate.Items(I).ToString.Substring(TicketTemplate.Items(I).ToString.LastIndexOf("|") + 1))
                    If XID = theDS.Tables(0).Rows(0).Item("ShowTicketTemplateID") Then
                        TicketTemplate.SelectedIndex = I
                        Exit For
                    End If
                Next
                theDS.Clear()
                theDS.Dispose()
            End If
        End If
        ' ------------------------------------------------------------  SHOW THIS SHOW'S PERFORMANCES --------
        PerfList.Items.Clear()
        Frame2.Visible = False
        ' Flag 1 means price models exist. Performances are then listed in date order, in the same
        ' padded "|PerfID" layout that AddPerfButn_Click uses. Flag 0 shows the message instead
        ' and leaves the performance frame hidden.
        If CInt(theStr(1)) = 1 Then
            Frame2.Visible = True
            NewShowFrame.Visible = False
            theDS = theDBClass.getDatasetSubset(1, "Select [Performances], [PerfID] FROM [" & thisShowsName & "] ORDER BY [Performances]", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving this Show's Performance Info: " & theDBClass.DBErrorString, vbInformation, "Sorry")
                Exit Sub
            End If
            If Not theDS Is Nothing Then
                If theDS.Tables(0).Rows.Count <> 0 Then
                    For x As Integer = 0 To theDS.Tables(0).Rows.Count - 1
                        PerfList.Items.Add(Format(theDS.Tables(0).Rows(x).Item("Performances"), "ddd MMM dd, yyyy  hh:mm tt") & Space(100) & _
                                       "|" & theDS.Tables(0).Rows(x).Item("PerfID"))
                    Next
                    theDS.Clear()
                    theDS.Dispose()
                End If
            End If
            PerfTimeAdd.Enabled = True
            proofButn.Visible = True
        Else
            MsgBox("You must assign Price Models to this Show's Seats, before you may add performances...", MsgBoxStyle.OkOnly, "Please Note...")
            'PriceModels -- don't have a run...go to Price Models...
            NewShowFrame.Visible = True
        End If
        ' Clears the performance selection so that nothing from the previous show stays selected.
        PerfList.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Opens the price model form as an MDI child for the selected show. The shared flags are set
    ''' before Show, whose Load runs during that call. wasInError is checked right after Show, and
    ''' when it is set the new form is disposed.
    ''' </summary>
    Private Sub AssignPricesButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignPricesButn.Click
        If ShowList.Text = "" Then
            MsgBox("Please select a Show...")
            ShowList.Focus()
            Exit Sub
        End If
        Dim prModals As New frmPriceModels
        prModals.MdiParent = frmMain.Form
        cameFromMenu = False
        PKG_or_NO = False
        comingBack = True
        prModals.Show()
        If wasInError Then
            MsgBox("This error may be temporary, please try again...", vbInformation, "Sorry")
            prModals.Dispose()
            prModals = Nothing
            Exit Sub
        End If
        Dim thisStr As String = ShowList.Text
        Dim theStr() As String = thisStr.Split("|")
        theStr(0) = theStr(0).Trim.ToUpper
        Dim theNames() As String
        Dim I As Integer
        ' Uses ShowList's count to index prModals.ShowNamesList, so it relies on that list holding
        ' at least as many entries. Names are matched on the trimmed, upper-cased part before "|",
        ' and the first match is selected.
        For I = 0 To ShowList.Items.Count - 1
            thisStr = prModals.ShowNamesList.Items(I).ToString
            theNames = thisStr.Split("|")
            theNames(0) = theNames(0).Trim.ToUpper
            If theStr(0) = theNames(0) Then
                prModals.ShowNamesList.SelectedIndex = I
                Exit For
            End If
        Next
    End Sub

End Class
