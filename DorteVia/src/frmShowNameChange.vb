''' <summary>
''' Lets the user pick an existing show and rename it everywhere the project database stores it. The
''' Load handler fills showList from the theShows table, and each list item holds the display name,
''' trailing spaces, a "|" and the showID. The GO handler splits the selected item back into the old
''' name and the ID. It then updates the theShows row, copies each per-show table to a new-named
''' table and drops the old one, and rewrites matching names in the financials table, logging each
''' step in ListBox1 and advancing ProgressBar1. A failed step exits at once, so steps already done
''' stay done; all database work goes through the shared theDBClass object and the thisProject and
''' driveMap values.
''' </summary>
Public Class frmShowNameChange

    ''' <summary>
    ''' Closes the form and then releases its resources; nothing in the database is touched.
    ''' </summary>
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub GOButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GOButn.Click
        ' The four checks run in order, and each one returns focus to the offending control and
        ' stops, so no database work starts until all of them pass.
        If showList.SelectedIndex = -1 Then
            MsgBox("Please select a previously defined show from the list...", MsgBoxStyle.Information, "Sorry")
            showList.Focus()
            Exit Sub
        End If
        If newNametext.Text.Length = 0 Then
            MsgBox("Please enter a replacement name in the box...", MsgBoxStyle.Information, "Sorry")
            newNametext.Focus()
            Exit Sub
        End If
        ' The new name ends up inside table names such as "PrModelCategoryNames_" plus the name,
        ' so the 32-character cap bounds those derived names as well.
        If newNametext.Text.Length > 32 Then
            MsgBox("The Show Name you have chosen is too long..." + vbCrLf + vbCrLf + "Remember, this name field is really for 'internal use' and you may use the 'Name is it will appear on the ticket' area as well as being creative with ticket templates for really long names." + vbCrLf + "E.G. this field could contain 'JOSEPH' when the show's actual name might be 'Joseph and the Technicolor Dreamcoat -- The Broadway Revival Starring Walter Winchell'" + vbCrLf + "What your Box Office staff will see in the selinng dropdown list is 'Joseph' -- Your PATRONS will see the full name.", MsgBoxStyle.Exclamation, "Sorry")
            newNametext.Focus()
            Exit Sub
        End If
        ' NoneOfTheseChars must return True for acceptable text; the refused characters would
        ' otherwise land inside the bracketed table names and the DROP TABLE text built below.
        If Not NoneOfTheseChars(newNametext.Text) Then
            MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the new Show Name", MsgBoxStyle.Information, "Sorry")
            newNametext.Focus()
            Exit Sub
        End If
        ' Items built in the Load handler look like "HAMLET" + 100 spaces + "|42"; splitting on
        ' "|" gives ArrStr(0) as the padded name and ArrStr(1) as "42".
        Dim theShow As String = showList.SelectedItem.ToString
        Dim delimsArray(0) As Char
        delimsArray(0) = "|"
        Dim ArrStr() As String = theShow.Split(delimsArray)
        ' Trimming removes the padding, so ArrStr(0) matches the real table and column values,
        ' such as "HAMLET".
        ArrStr(0) = ArrStr(0).Trim
        Dim theAnswer As MsgBoxResult = MsgBox("This will change all references for the show: " + ArrStr(0) + " to: " + newNametext.Text + vbCrLf + vbCrLf + "Including the name displayed in Sales and Reports as well as updating any previously sold tickets to reflect a sale to the new name" + vbCrLf + vbCrLf + "Hit 'OK' to continue, 'CANCEL' otherwise", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "Are you Sure?")
        If theAnswer = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' The bar moves in fixed jumps: 10 after theShows, then 20, 30 and 40 after the three
        ' named tables, 75 after the seat-count tables, and 100 at the end.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        ' GO is disabled while the rename runs and is re-enabled on each exit path below, together
        ' with the cursor; the error paths also hide the progress bar.
        GOButn.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim dbCmd As OleDb.OleDbCommand


        ListBox1.Items.Add("Updating [theShows] table...")
        dbCmd = New OleDb.OleDbCommand
        dbCmd.Connection = theDBClass.ProjectDBConn

        ' The showID is appended directly from the list item, while the two new values go in as
        ' parameters. OleDb binds "?" placeholders by position, so the AddWithValue calls must
        ' stay in the same order as the columns.
        dbCmd.CommandText = "UPDATE [theShows] SET [theShows]=?, [showTicketname]=? WHERE [showID]=" + ArrStr(1)
        ' The stored key gets a "_1" suffix because the Load handler strips everything from the
        ' last underscore to get the display name, so "LEAR_1" shows as "LEAR".
        dbCmd.Parameters.AddWithValue("@theShows", newNametext.Text + "_1")
        dbCmd.Parameters.AddWithValue("@showTicketname", newNametext.Text)
        Try
            dbCmd.ExecuteNonQuery()
        Catch ex As Exception
            ListBox1.Items.Add("ERROR UPDATING [theShows] table: " + ex.Message)
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End Try
        ' The same command object is reused for every later statement, so its parameters are
        ' cleared after each parameterised query; otherwise the next DROP TABLE or UPDATE would
        ' carry stale values.
        dbCmd.Parameters.Clear()
        ListBox1.Items.Add("Updating [theShows] table... COMPLETE")
        ProgressBar1.Value = 10

        'First... change the actual table name, copy it and rename it, then delete the old... 
        ListBox1.Items.Add("Renaming [" + ArrStr(0) + "] tablename...")
        ' copyTableAndDataToNew reports failure only through DBErrorString, which is checked right
        ' after each call; the old table is dropped only when the copy succeeded.
        theDBClass.copyTableAndDataToNew("Projects\" + thisProject + ".mdb", ArrStr(0), driveMap + "\Projects\" + thisProject + ".mdb", newNametext.Text)
        If theDBClass.DBErrorString <> "" Then
            ListBox1.Items.Add("ERROR RENAMING [" + ArrStr(0) + "] table: " + theDBClass.DBErrorString)
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End If
        dbCmd.CommandText = "DROP TABLE [" + ArrStr(0) + "]"
        dbCmd.ExecuteNonQuery()
        ListBox1.Items.Add("Renaming [" + ArrStr(0) + "] tablename... COMPLETE")
        ProgressBar1.Value = 20

        ' The PriceModels_ and PrModelCategoryNames_ tables follow the same copy, check and drop
        ' pattern, each named with the show name as its suffix.
        ListBox1.Items.Add("Renaming [PriceModels_" + ArrStr(0) + "] tablename...")
        theDBClass.copyTableAndDataToNew("Projects\" + thisProject + ".mdb", "PriceModels_" + ArrStr(0), driveMap + "\Projects\" + thisProject + ".mdb", "PriceModels_" + newNametext.Text)
        If theDBClass.DBErrorString <> "" Then
            ListBox1.Items.Add("ERROR RENAMING [PriceModels_" + ArrStr(0) + "] table: " + theDBClass.DBErrorString)
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End If
        dbCmd.CommandText = "DROP TABLE [PriceModels_" + ArrStr(0) + "]"
        dbCmd.ExecuteNonQuery()
        ListBox1.Items.Add("Renaming [PriceModels_" + ArrStr(0) + "] tablename... COMPLETE")
        ProgressBar1.Value = 30

        ListBox1.Items.Add("Renaming [PrModelCategoryNames_" + ArrStr(0) + "] tablename...")
        theDBClass.copyTableAndDataToNew("Projects\" + thisProject + ".mdb", "PrModelCategoryNames_" + ArrStr(0), driveMap + "\Projects\" + thisProject + ".mdb", "PrModelCategoryNames_" + newNametext.Text)
        If theDBClass.DBErrorString <> "" Then
            ListBox1.Items.Add("ERROR RENAMING [PrModelCategoryNames_" + ArrStr(0) + "] table: " + theDBClass.DBErrorString)
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End If
        dbCmd.CommandText = "DROP TABLE [PrModelCategoryNames_" + ArrStr(0) + "]"
        dbCmd.ExecuteNonQuery()
        ListBox1.Items.Add("Renaming [PrModelCategoryNames_" + ArrStr(0) + "] tablename... COMPLETE")
        ProgressBar1.Value = 40

        Dim ds As New DataSet
        'Now loop through the SC_ renaming and deleting each time... 
        ListBox1.Items.Add("Renaming [SC_" + ArrStr(0) + "_0] tablename...")
        'Go rename the first one SC_xxxxx_0 and if there is no error... 
        theDBClass.copyTableAndDataToNew("Projects\" + thisProject + ".mdb", "SC_" + ArrStr(0) + "_0", driveMap + "\Projects\" + thisProject + ".mdb", "SC_" + newNametext.Text + "_0")
        ' If this copy fails, the main table and both pricing tables have already been renamed and
        ' remain so; only the steps after this one are skipped.
        If theDBClass.DBErrorString <> "" Then
            ListBox1.Items.Add("ERROR RENAMING [SC_" + ArrStr(0) + "_0] table: " + theDBClass.DBErrorString)
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End If
        'Delete the first one... 
        dbCmd.CommandText = "DROP TABLE [SC_" + ArrStr(0) + "_0]"
        dbCmd.ExecuteNonQuery()
        ListBox1.Items.Add("Renaming [SC_" + ArrStr(0) + "_0] tablename... COMPLETE")

        Dim i As Integer
        ' Create a new dataset and get  data from the performance table... 
        ds = theDBClass.getDataset(1, newNametext.Text, "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving " + newNametext.Text + ": " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End If
        ' With no dataset or no rows, only SC_..._0 has been handled for this show, so the loop is
        ' skipped and the run goes on to the financials Show update.
        If ds Is Nothing Then GoTo killds
        If ds.Tables(0).Rows.Count = 0 Then GoTo killds

        ' For each PerfID, for example 7, table SC_HAMLET_7 becomes SC_LEAR_7, and any financials
        ' row whose FullShowName is "SC_HAMLET_7" is rewritten to "SC_LEAR_7".
        For i = 0 To ds.Tables(0).Rows.Count - 1
            ListBox1.Items.Add("Renaming [SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID") & "] tablename...")
            'Go rename this record's seat_count table..and if no error.... 
            theDBClass.copyTableAndDataToNew("Projects\" + thisProject + ".mdb", "SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID"), driveMap + "\Projects\" + thisProject + ".mdb", "SC_" + newNametext.Text + "_" & ds.Tables(0).Rows(i)("PerfID"))
            If theDBClass.DBErrorString <> "" Then
                ListBox1.Items.Add("ERROR RENAMING [SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID") & "] table: " & theDBClass.DBErrorString)
                GOButn.Enabled = True
                Cursor = Cursors.Default
                ProgressBar1.Visible = False
                Exit Sub
            End If
            dbCmd.CommandText = "DROP TABLE [SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID") & "]"
            dbCmd.ExecuteNonQuery()
            ListBox1.Items.Add("Renaming [SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID") & "] tablename... COMPLETE")
            ListBox1.Items.Add("Updating FINANCIAL Records, [FullShowName]: [SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID") & "] ...")
            ' FullShowName holds the seat-count table name, so the match is exact on the old table
            ' name for this one PerfID.
            dbCmd.CommandText = "UPDATE [financials] SET [FullShowName]=? WHERE [FullShowName]=?"
            dbCmd.Parameters.AddWithValue("@newFullShowName", "SC_" + newNametext.Text + "_" & ds.Tables(0).Rows(i)("PerfID"))
            dbCmd.Parameters.AddWithValue("@oldFullShowName", "SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID"))
            Try
                dbCmd.ExecuteNonQuery()
            Catch ex As Exception
                ListBox1.Items.Add("ERROR Updating [financials] table: " + ex.Message)
                GOButn.Enabled = True
                Cursor = Cursors.Default
                ProgressBar1.Visible = False
                Exit Sub
            End Try
            dbCmd.Parameters.Clear()
            ListBox1.Items.Add("Updating FINANCIAL Records, [FullShowName]: [SC_" + ArrStr(0) + "_" & ds.Tables(0).Rows(i)("PerfID") & "] ... COMPLETE")
        Next
        ds.Clear()
        ds.Dispose()
' Reached either after the loop or straight from the empty-dataset checks above.
killds:
        ProgressBar1.Value = 75
        ListBox1.Items.Add("Updating FINANCIAL Records, Part 2...")
        ' The second financials pass replaces the plain show name in the Show column, for example
        ' "HAMLET" to "LEAR", on every matching row.
        dbCmd.CommandText = "UPDATE [financials] SET [Show]=? WHERE [Show]=?"
        dbCmd.Parameters.AddWithValue("@newShow", newNametext.Text)
        dbCmd.Parameters.AddWithValue("@oldShow", ArrStr(0))
        Try
            dbCmd.ExecuteNonQuery()
        Catch ex As Exception
            ListBox1.Items.Add("ERROR Updating [financials] table: " + ex.Message)
            GOButn.Enabled = True
            Cursor = Cursors.Default
            ProgressBar1.Visible = False
            Exit Sub
        End Try
        dbCmd.Parameters.Clear()
        ListBox1.Items.Add("Updating FINANCIAL Records, Part 2... COMPLETE")

        ' On success the progress bar stays visible at 100; only the error paths hide it.
        Beep()
        ProgressBar1.Value = 100
        MsgBox("Show Name Change Complete!", MsgBoxStyle.Information, "Update Complete")
        GOButn.Enabled = True
        Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Fills showList once when the form opens. If the read fails or returns no rows, the list
    ''' stays empty and GO cannot get past its selection check.
    ''' </summary>
    Private Sub frmShowNameChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        'Load up the shows list here... 
        ' Load the tickets Shows box... 
        Dim ds As New DataSet
        Dim thisShow As String

        ds = theDBClass.getDataset(1, "theShows", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the THE_SHOWs: " + theDBClass.DBErrorString, MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If ds Is Nothing Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        For i = 0 To ds.Tables(0).Rows.Count - 1
            thisShow = ds.Tables(0).Rows(i)("TheShows")
            ' Drops the last underscore and everything after it, so "HAMLET_1" becomes "HAMLET".
            thisShow = thisShow.Substring(0, thisShow.LastIndexOf("_"))
            Dim justTheName As String = ds.Tables(0).Rows(i)("TheShows")
            ' The 100 spaces place the "|" and showID far to the right of the name, while GO still
            ' recovers the ID by splitting on "|".
            thisShow = thisShow + Space(100) + "|" & ds.Tables(0).Rows(i)("showID")
            showList.Items.Add(thisShow)
        Next
        ds.Clear()
        ds.Dispose()
    End Sub
End Class
