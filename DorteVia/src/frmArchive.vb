''' <summary>
''' Moves or copies project and customer data into archive databases, with one tab per job: copying
''' or moving a whole project database file, moving one show's records and tables from a source
''' project into an archive project, moving customers whose last sale is on or before a date into an
''' archive customer database, and copying or moving any database file. Each job follows the same
''' path. Browse buttons fill text boxes with chosen paths, or put back fixed prompt text when
''' nothing is chosen, and the action button compares those boxes with the prompt text before doing
''' any work. All database work goes through the shared theDBClass object, and a non-empty
''' DBErrorString after a call is treated as failure. The show archive needs both a source (Stext)
''' and a destination (DText) chosen first, because ShowList is enabled only once both are set.
''' </summary>
Public Class frmArchive

    ''' <summary>
    ''' Shows the active customer count as soon as the form opens and starts the user on the first
    ''' tab.
    ''' </summary>
    Private Sub frmArchive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'get a Customer Count
        getCustCount()

        'Preset Tab Page
        Me.TabControl1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Turns MenuItem1 on the main form back on before this form closes, so the main menu can be
    ''' used again.
    ''' </summary>
    Private Sub ExitButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitButn.Click
        'enable to main menu
        frmMain.Form.MenuItem1.Enabled = True

        ' Close followed by Dispose releases the form and its controls, so a later open has to
        ' build a new instance.
        Me.Close()
        Me.Dispose()

    End Sub

#Region "Customer Database Functions"
    ''' <summary>
    ''' Counts customers that are not flagged deleted and shows the count in CustCountText. It is
    ''' called on load, by Button5 and after a customer archive. If there is an error, a Nothing
    ''' result or no rows, the box keeps whatever it showed before.
    ''' </summary>
    Private Sub getCustCount()
        'refresh count of customers
        Dim myCustDataset As New DataSet
        ' The empty DataSet created above is replaced by whatever getDatasetSubset returns for
        ' source index 0.
        myCustDataset = theDBClass.getDatasetSubset(0, "SELECT Count(CustomerID) as theCount From theCustomers where deleted=false", "")
        ' A non-empty DBErrorString is the failure signal used throughout this form; the count box
        ' is left untouched in that case.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Customer Count: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        If Not myCustDataset Is Nothing Then
            If myCustDataset.Tables(0).Rows.Count <> 0 Then
                ' The single row's theCount column is formatted with thousands separators, so
                ' 12345 is shown as "12,345" and 0 as "0".
                Me.CustCountText.Text = Microsoft.VisualBasic.Format(myCustDataset.Tables(0).Rows(0).Item("theCount"), "#,##0")
                ' The dataset is cleared and disposed only on the branch where it held a row.
                myCustDataset.Clear()
                myCustDataset.Dispose()
            End If
        End If


    End Sub

#End Region


    ''' <summary>
    ''' Swaps the yellow description text to match the selected tab. Any index other than 0, 1 or 2
    ''' leaves the label showing its previous text.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        'change the Description label
        Select Case TabControl1.SelectedIndex
            Case 0
                YellowLbl.Text = "Move an entire project database file from one folder to another..."
            Case 1
                YellowLbl.Text = "Move all show, performance, and financial data from one project to another..."
            Case 2
                YellowLbl.Text = "Copy the CUSTOMER database or remove customers to an archive..."
        End Select
    End Sub


#Region "Archive a Project"
    ''' <summary>
    ''' Lets the user pick the project database file to move or copy, starting in the Projects
    ''' folder under driveMap.
    ''' </summary>
    Private Sub SrcProjectButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrcProjectButn.Click
        'select source project database file
        OpenFileDialog1.Title = "Source Project Database Filename..."
        ' Clearing FileName first means a cancelled dialog returns an empty string instead of the
        ' path from an earlier pick.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "ZALVINIA Project Files (*.mdb)|*.mdb"
        OpenFileDialog1.InitialDirectory = driveMap & "\Projects"
        ' The dialog result is ignored; an empty FileName is the only sign of a cancel.
        OpenFileDialog1.ShowDialog()

        'put the filename path into the text box
        If OpenFileDialog1.FileName = "" Then
            ' This exact prompt text is what Button3 compares against to decide that no source was
            ' chosen, so the two strings must stay identical.
            SrcText.Text = "Source Project Database Filename"
        Else
            SrcText.Text = OpenFileDialog1.FileName
        End If

    End Sub
    ''' <summary>
    ''' Picks the folder that receives the project file. Cancel (empty path) restores the prompt
    ''' text. The Projects folder itself is rejected, compared without regard to case, so
    ''' "c:\data\projects" matches a driveMap of "C:\DATA". A subfolder of Projects is a different
    ''' string and is accepted.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'set where we want to move the file to
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.SelectedPath = ""
        ' SelectedPath was cleared just before, so an empty value afterwards means the user
        ' cancelled.
        FolderBrowserDialog1.ShowDialog()

        'put the path name in the destination textbox
        If FolderBrowserDialog1.SelectedPath = "" Then
            Desttext.Text = "Destination Project Database Folder"
        Else
            Desttext.Text = FolderBrowserDialog1.SelectedPath
            'make sure dest is not a project folder ...
            If UCase(Desttext.Text) = UCase(driveMap & "\Projects") Then
                ' The rejected folder is replaced by the prompt text, so Button3 will refuse to
                ' run until another folder is chosen.
                MsgBox("You can not move the Archive into the main Projects folder...Please choose another folder...", MsgBoxStyle.Critical, "Sorry")
                Desttext.Text = "Destination Project Database Folder"
                Desttext.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies or moves the chosen project file into the destination folder under its own file name.
    ''' Both boxes must hold something other than their prompt text. If a file of that name exists,
    ''' the user is asked before anything happens. RB1 checked means copy; otherwise the file is
    ''' moved and is gone from its source folder.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Move/Copy the Project Database file to the archive folder...
        Dim MSGR As MsgBoxResult

        'check for errors
        If SrcText.Text = "Source Project Database Filename" Then
            MsgBox("Please select a Source Project Database File...", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If Desttext.Text = "Destination Project Database Folder" Then
            MsgBox("Please select a Destination Folder", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        'build destination path and see if file exists
        Dim doStr As String = Desttext.Text
        ' The source file name with its leading backslash, e.g.
        ' "C:\ZALVINIA\Projects\Spring.mdb" gives "\Spring.mdb", which is appended to the destination
        ' folder.
        Dim SourceFileName As String = SrcText.Text.Substring(SrcText.Text.LastIndexOfAny("\/".ToCharArray()))
        ' The destination folder plus the source's trailing "\name.mdb" gives the full target,
        ' e.g. "D:\Arch" with "\Spring.mdb" becomes "D:\Arch\Spring.mdb".
        doStr &= SourceFileName

        If System.IO.File.Exists(doStr) Then
            ' Only the part after the last backslash is shown, so the prompt reads "Overwrite this
            ' file: Spring.mdb".
            MSGR = MsgBox("Overwrite this file: " & doStr.Substring(doStr.LastIndexOf("\") + 1), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File Exists!")
            ' Answering No leaves both source and destination untouched.
            If MSGR = MsgBoxResult.No Then Exit Sub
        End If

        'move or copy the file...
        Try
            ' Copy passes overwrite True, since the user has already agreed to replace any
            ' existing target.
            If RB1.Checked = True Then
                'COPY (Snapshot)
                System.IO.File.Copy(Me.SrcText.Text, doStr, True)
            Else
                'MOVE (Archive)
                If System.IO.File.Exists(doStr) Then System.IO.File.Delete(doStr)
                ' File.Move fails when the target exists, which is why the existing file is
                ' deleted on the line before once the user has accepted the overwrite.
                System.IO.File.Move(Me.SrcText.Text, doStr)
            End If
        Catch ex As Exception
            ' IIf picks the verb from the same RB1 state used above, so the message names the
            ' operation that was attempted.
            MsgBox("There was an Error " & IIf(RB1.Checked, "copying", "moving") & " the file to the archive folder: " & ex.Message)
            Exit Sub
        End Try

        ' Reached only when the copy or move raised no exception.
        MsgBox("Project database " & IIf(RB1.Checked, "copied", "moved") & "...", MsgBoxStyle.Information, "Archive Complete")


    End Sub
#End Region

#Region "Archive Customers"
    ''' <summary>
    ''' Chooses the folder for a copy of the live customer database. The MT_Dbases folder that holds
    ''' the original is refused (case-insensitive), because a copy there would target the original
    ''' file itself. Any other selection is written to CustDestText.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Set destination for customer dbase copy
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.SelectedPath = ""
        ' SelectedPath was emptied first, so it holds only what the user picked in this dialog.
        FolderBrowserDialog1.ShowDialog()

        'check destination
        If UCase(FolderBrowserDialog1.SelectedPath) = UCase(driveMap & "\MT_Dbases") Then
            MsgBox("You may not place the copy in the same folder as the original." & vbCrLf & vbCrLf & _
                    "Please choose another folder...", MsgBoxStyle.Critical, "Sorry")
            ' On refusal the method leaves CustDestText as it was and moves focus to it.
            CustDestText.Focus()
            Exit Sub
        End If

        CustDestText.Text = FolderBrowserDialog1.SelectedPath
    End Sub


    ''' <summary>
    ''' Copies the live Customer.mdb into the chosen folder. The order is close, copy, reconnect.
    ''' The customer connection is closed first so the file is not held open during the copy, and it
    ''' is reconnected on both the failure and the success path so the rest of the application keeps
    ''' a working customer database.
    ''' </summary>
    Private Sub CustGoButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustGoButn.Click
        'Copy the Customer Database file to the archive folder...
        Dim MSGR As MsgBoxResult

        'check for errors
        If CustDestText.Text = "Customer Database Destination Folder" Then
            ' The prompt text means no folder has been picked yet.
            MsgBox("Please select a Destination Folder...", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        'build destination path and see if file exists
        Dim doStr As String = CustDestText.Text & "\Customer.mdb"

        ' Unlike the project copy, this prompt shows the full target path.
        If System.IO.File.Exists(doStr) Then
            MSGR = MsgBox("Overwrite this file: " & doStr, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File Exists!")
            ' Choosing No exits before the customer connection is closed, so nothing needs
            ' reopening.
            If MSGR = MsgBoxResult.No Then Exit Sub
        End If

        'Close the Customer database
        Try
            ' Any exception from closing is swallowed, so the copy is still attempted.
            theDBClass.CloseCustomerDB()
        Catch ex As Exception
        End Try

        'copy the file...
        Try
            ' Overwrite True matches the user's earlier consent; the target name is always
            ' Customer.mdb in the chosen folder.
            System.IO.File.Copy(driveMap & "\MT_DBases\Customer.mdb", CustDestText.Text & "\Customer.mdb", True)
        Catch ex As Exception
            ' On failure the connection is reopened before leaving, because the close above
            ' already ran.
            MsgBox("There was an Error moving the file to the archive folder: " & ex.Message)

            'reopen the customer database...
            theDBClass.CustomerDBConnect()
            ' Reconnect problems are reported separately from the copy error.
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error reopening the Customer database: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            End If

            ' Exit here skips the success message and the second reconnect below.
            Exit Sub
        End Try

        ' The success box is modal, so the reconnect below runs only after the user dismisses it.
        MsgBox("Customer database copied...", MsgBoxStyle.Information, "Copy Complete")

        'reopen the customer database...
        theDBClass.CustomerDBConnect()
        ' A reconnect failure is reported but the copy has already succeeded.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error reopening the Customer database: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
        End If

    End Sub
    ''' <summary>
    ''' Picks an existing archive customer database, starting in MT_DBases. It then runs a test
    ''' query for the deleted and lastSaleDate columns through getDatasetSubset with source index 0,
    ''' and shows a format warning on an error, a Nothing result or zero rows. DCText keeps the
    ''' chosen path in every case; only a non-empty result leaves quietly.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'select destination customer database file
        OpenFileDialog1.Title = "Destination Customer Database Filename..."
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "ZALVINIA Customer File (*.mdb)|*.mdb"
        OpenFileDialog1.InitialDirectory = driveMap & "\MT_DBases"
        OpenFileDialog1.ShowDialog()

        'put the filename path into the text box
        If OpenFileDialog1.FileName = "" Then
            ' Button7 tests this box with File.Exists, and the prompt text is not an existing
            ' file, so the archive cannot run without a pick.
            DCText.Text = "Destination Customer Database Filename"
        Else
            DCText.Text = OpenFileDialog1.FileName

            'Make sure we've got a Customer File here...
            Dim myCustDataset As New DataSet
            ' Any error from this query is taken as a sign that the file does not have the
            ' customer table layout.
            myCustDataset = theDBClass.getDatasetSubset(0, "SELECT deleted, lastSaleDate from theCustomers", "")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("The target archive database does not appear to be in the format of a 'customer' database...", MsgBoxStyle.Critical, "Sorry")
                DCText.Focus()
                Exit Sub
            End If
            If Not myCustDataset Is Nothing Then
                If myCustDataset.Tables(0).Rows.Count <> 0 Then
                    ' At least one row returned means the check passed, so the method leaves
                    ' without a warning.
                    Exit Sub
                End If
            End If
            ' Also reached when the query succeeds but returns no rows.
            MsgBox("The target archive database does not appear to be in the format of a 'customer' database...", MsgBoxStyle.Critical, "Sorry")
            DCText.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Creates a new archive customer database by copying the MT_CustomerDB.mdb template from
    ''' MT_DBases into a chosen folder as Customer.mdb, overwriting any file of that name there.
    ''' DCText is set to the new path before the copy, so it holds that path even if the copy fails.
    ''' </summary>
    Private Sub NewDestButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewDestButn.Click
        ' The confirmation uses OK/Cancel.
        Dim MSGR As MsgBoxResult
        'create a new Customers.mdb archive since user has to pick target dbase before hitting this button...
        MSGR = MsgBox("This will create a new, target Archive CUSTOMER Destination Database to hold archived customers..." & vbCrLf & vbCrLf & _
                        "Click 'OK' to continue...", MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Create New Archive Destination")
        ' Only Cancel stops here; OK continues to the folder pick.
        If MSGR = MsgBoxResult.Cancel Then Exit Sub

        'set destination for New Customer Archive Dbase
        FolderBrowserDialog1.SelectedPath = ""
        FolderBrowserDialog1.ShowDialog()

        'check destination
        If FolderBrowserDialog1.SelectedPath = "" Then
            ' A cancelled folder pick restores the prompt text rather than leaving an empty path.
            DCText.Text = "Destination Customer Database Filename"
        Else
            'Save the Archive User File name in the Destination Customer Database Text box
            DCText.Text = FolderBrowserDialog1.SelectedPath
            ' The fixed name is appended, so "E:\Old" becomes "E:\Old\Customer.mdb".
            DCText.Text &= "\Customer.mdb"
            Try
                ' The template is copied with overwrite True, so an existing Customer.mdb in that
                ' folder is replaced by an empty one.
                System.IO.File.Copy(driveMap & "\MT_DBases\MT_CustomerDB.mdb", DCText.Text, True)
                MsgBox("NEW Customer archive destination database file created...", MsgBoxStyle.Information, "OK")
            Catch ex As Exception
                ' Copy failures are reported; DCText still holds the intended path.
                MsgBox("There was an error creating the folder/file: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Re-reads the active customer count on demand.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'Refresh Current CustomerCount
        getCustCount()
    End Sub

    ''' <summary>
    ''' Validates the archive date before counting, because the text is placed directly inside a
    ''' date literal in the query.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'get a Customer Archive Count
        'check for errors
        If Not IsDate(Me.DateText.Text) Then
            ' IsDate rejects text such as "abc" or "13/45/99", so no query runs with an
            ' unparseable date.
            MsgBox("The archive date appears malformed...", MsgBoxStyle.Critical, "Sorry")
            Me.DateText.Focus()
            Exit Sub
        End If

        'get the counts
        getArchiveCustCount()

    End Sub
    ''' <summary>
    ''' Counts customers that would be archived for the date in DateText: those not flagged deleted
    ''' whose lastSaleDate is at or before midnight at the start of that date, or who have no last
    ''' sale at all. The filter is the same one Button7 uses to copy and delete, so this count
    ''' matches what it will move.
    ''' </summary>
    Private Sub getArchiveCustCount()
        'refresh count of customers for archival
        Dim myCustDataset As New DataSet
        ' Any "#" is removed from the typed text before it is wrapped as #text 00:00:00#, so the
        ' typed text cannot close the literal early. Because the cutoff is midnight, a sale stored
        ' with a time later on that same day falls outside the filter.
        myCustDataset = theDBClass.getDatasetSubset(0, "SELECT Count(CustomerID) as theCount From theCustomers where deleted=false and (lastSaleDate <= #" & Me.DateText.Text.Replace("#", "") & " 00:00:00# or lastSaleDate IS NULL)", "")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Customer Count: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Exit Sub
        End If
        If Not myCustDataset Is Nothing Then
            If myCustDataset.Tables(0).Rows.Count <> 0 Then
                ' A successful archive followed by this refresh should show 0, since the matching
                ' rows were deleted from the live table.
                Me.ArcCountText.Text = Microsoft.VisualBasic.Format(myCustDataset.Tables(0).Rows(0).Item("theCount"), "#,##0")
                myCustDataset.Clear()
                myCustDataset.Dispose()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Moves customers matching the date filter into the archive customer database. All matching
    ''' rows are first inserted one at a time into DCText's database, keyed on CUSTOMERID, and only
    ''' afterwards deleted from the live table with the same WHERE clause. An insert error stops
    ''' before the delete, so no source customer is removed.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        'copy archival customers to the archive folder
        Dim I As Integer
        Dim thedataset As New DataSet

        'check for errors
        If Not System.IO.File.Exists(Me.DCText.Text) Then
            MsgBox("The target archive database could not be found!", MsgBoxStyle.Critical, "Sorry")
            Me.DCText.Focus()
            Exit Sub
        End If

        ' Disabled for the run so a second click cannot start an overlapping archive; every exit
        ' below turns it back on.
        Button7.Enabled = False

        'get the customers to be archived
        thedataset = theDBClass.getDatasetSubset(0, "SELECT * From theCustomers where deleted=false and (lastSaleDate <= #" & Me.DateText.Text.Replace("#", "") & " 00:00:00# or lastSaleDate IS NULL)", "")
        ' A read failure happens before any change, so the button is simply re-enabled.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Customer Data: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Button7.Enabled = True
            Exit Sub
        End If

        ' The wait cursor and forced repaint show immediately, because the loop below runs on the
        ' UI thread without yielding.
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        'loop to copy each customer to the archive customer database
        ProgressBar1.Minimum = 0
        ' With no rows the loop is skipped, and the delete below runs with a filter that matches
        ' nothing.
        If Not thedataset Is Nothing Then
            If thedataset.Tables(0).Rows.Count <> 0 Then
                ' Maximum equals the row count, so 250 rows take the bar from 0 to 250 in single
                ' steps.
                ProgressBar1.Maximum = thedataset.Tables(0).Rows.Count
                ProgressBar1.Value = 0
                ProgressBar1.Visible = True
                For I = 0 To thedataset.Tables(0).Rows.Count - 1
                    'insert this record into the destination customer database
                    theDBClass.InsertRow(thedataset, "theCustomers", I, "CUSTOMERID", DCText.Text)

                    'increment the progress bar
                    ProgressBar1.Value += 1

                    'check for errors
                    If theDBClass.DBErrorString <> "" Then
                        ' Rows inserted before the failure remain in the archive database, while
                        ' every row remains in the live table.
                        MsgBox("There was an error inserting the Customer Data: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                        Me.Cursor = Cursors.Default
                        ProgressBar1.Visible = False
                        Me.Button7.Enabled = True
                        Exit Sub
                    End If
                Next

                'Clear the dataset
                thedataset.Clear()
                ' The dataset is released before the delete because it is no longer needed.
                thedataset.Dispose()

            End If
        End If

        'and finally remove the customers from the original database
        theDBClass.doCustomerExecute("DELETE From theCustomers where deleted=false and (lastSaleDate <= #" & Me.DateText.Text.Replace("#", "") & " 00:00:00# or lastSaleDate IS NULL)")
        'check for errors
        If theDBClass.DBErrorString <> "" Then
            ' A delete failure is only reported; the UI reset and both counts still run, and the
            ' archived customers then exist in both databases.
            MsgBox("There was an error removing the Customer Data from the original database: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
        End If

        Me.Cursor = Cursors.Default
        ProgressBar1.Visible = False
        Me.Button7.Enabled = True

        ' Both counts are refreshed so the screen reflects the delete.
        getCustCount()
        ' This re-runs the count with DateText's current value.
        getArchiveCustCount()
        MsgBox("Archive Completed...", MsgBoxStyle.Information, "Archive Completed")

    End Sub
#End Region


#Region "Archive a Show"

    ''' <summary>
    ''' Chooses the source project and fills ShowList with its shows. The file must lie under
    ''' driveMap's Projects folder. The check uppercases both strings and turns "/" into "\" before
    ''' searching, so case and slash style do not matter. Show names come from theShows entries with
    ''' their last underscore part removed.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        'select source project database file
        OpenFileDialog1.Title = "Source Project Database Filename..."
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "ZALVINIA Project Files (*.mdb)|*.mdb"
        OpenFileDialog1.InitialDirectory = driveMap & "\Projects"
        ' The dialog opens in the Projects folder, but the user can still browse elsewhere, which
        ' is why the path is checked after the pick.
        OpenFileDialog1.ShowDialog()

        'put the filename path into the text box
        If OpenFileDialog1.FileName = "" Then
            Stext.Text = "Source Project Database Filename"
        Else
            ' The path is logged before validation, so a rejected pick also appears in the
            ' activity log.
            Stext.Text = OpenFileDialog1.FileName
            ActivityLog("SOURCE Project File: " & Stext.Text)

            'enforce Projects subfolder...
            If Stext.Text.ToUpper.Replace("/", "\").IndexOf(driveMap.ToUpper.Replace("/", "\") & "\PROJECTS") = -1 Then
                MsgBox("You may only archive shows out of the " & driveMap & "\Projects folder.", MsgBoxStyle.Critical, "Sorry")
                Stext.Focus()
                ' Stext keeps the rejected path, but ShowList is not refilled or enabled by this
                ' call.
                Exit Sub
            End If

            Dim I As Integer
            Dim str As String
            Dim thedataset As DataSet

            'get shows from this project
            ShowList.Items.Clear()
            thedataset = New DataSet
            ' The path is cut at the driveMap prefix, e.g. with driveMap "D:\Tix",
            ' "D:\Tix\Projects\Spring.mdb" gives "\Projects\Spring.mdb", which getGlbDataset
            ' receives as its inner path.
            thedataset = theDBClass.getGlbDataset(Stext.Text.Substring(Stext.Text.ToUpper.Replace("/", "\").IndexOf(driveMap.ToUpper.Replace("/", "\") & "\PROJECTS") + driveMap.Length), "Select theShows From theShows")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the Shows: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                Exit Sub
            End If
            If Not thedataset Is Nothing Then
                If thedataset.Tables(0).Rows.Count <> 0 Then
                    For I = 0 To thedataset.Tables(0).Rows.Count - 1
                        'add each show name to list
                        str = thedataset.Tables(0).Rows(I).Item("theShows")
                        Me.ShowList.Items.Add(str.Substring(0, str.LastIndexOf("_")))
                    Next
                    thedataset.Clear()
                    thedataset.Dispose()
                End If
            End If
            ' No show is preselected, so StartButn's check forces an explicit choice. ShowList is
            ' then enabled only when DText no longer holds either of its two prompt texts.
            If Me.ShowList.Items.Count <> 0 Then
                Me.ShowList.SelectedIndex = -1
                ActivityLog("Shows Listed")
            Else
                ' An empty project leaves the list empty, which gives StartButn nothing to select.
                MsgBox("There were no shows found in this project...", MsgBoxStyle.Information, "Sorry")
            End If

            'allow selection of show to archive...
            If DText.Text <> "Destination Project Database Filename" And DText.Text <> "Destination Project Database Folder and Filename" Then Me.ShowList.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Appends one entry to ActivityList, starting it with a line break; it is Public so other code
    ''' can add to the same log.
    ''' </summary>
    Public Sub ActivityLog(ByVal theActivityString As String)
        'add a line to the actitivity log for general info...
        Me.ActivityList.Text &= vbCrLf & theActivityString
    End Sub

    ''' <summary>
    ''' Creates a new archive project database by copying the MT_Project.mdb template into a chosen
    ''' folder under a fixed name ending in _ARC.mdb. An existing file of that name in the folder is
    ''' overwritten. That suffix matches Button8's file filter, so the archive can be picked again
    ''' later.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        'Create a new Project file for the target archive...
        Dim MSGR As MsgBoxResult

        MSGR = MsgBox("This will create a new, target Archive Project Destination Database to hold archived Shows and Performances..." & vbCrLf & vbCrLf & _
                        "Click 'OK' to continue...", MsgBoxStyle.Question + MsgBoxStyle.Critical + MsgBoxStyle.OkCancel, "Create New Archive Destination")
        ' Anything other than OK ends the method, including closing the box.
        If MSGR <> MsgBoxResult.Ok Then Exit Sub

        'set destination for New ARCHIVE Project File
        FolderBrowserDialog1.SelectedPath = ""
        FolderBrowserDialog1.ShowDialog()

        'check destination
        If FolderBrowserDialog1.SelectedPath = "" Then
            ' A cancelled folder pick leaves the second prompt text, which also keeps ShowList
            ' from being enabled by the source pick.
            Me.DText.Text = "Destination Project Database Folder and Filename"

        Else
            'Save the Archive User File name in the Destination Project Database Text box
            DText.Text = FolderBrowserDialog1.SelectedPath
            ' The fixed name means one archive file per folder; a second create in the same folder
            ' replaces the first.
            DText.Text &= "\ZALVINIAProjectArchive_ARC.mdb"

            'reenable show list
            If Me.Stext.Text <> "Source Project Database Filename" Then Me.ShowList.Enabled = True

            Try
                ' Overwrite True replaces any archive already holding shows in that folder with an
                ' empty template.
                System.IO.File.Copy(driveMap & "\MT_DBases\MT_Project.mdb", Me.DText.Text, True)
            Catch ex As Exception
                MsgBox("There was an error creating the archive file: " & ex.Message)
                ' Exits without the warnings or the log entry, but DText still holds the new path.
                Exit Sub
            End Try

            MsgBox("NEW project archive destination database file created...", MsgBoxStyle.Exclamation, "OK")

            ' The second box warns that the new archive starts without the service-charge entries
            ' the source project may have.
            MsgBox("WARNING... The target archive is created from your MT_Projects.mdb and so there are no 'ALWAYS' or 'MAILING-FEE' charges set in the 'Service Charges' table of this new archive." & vbCrLf & vbCrLf & _
                    "(This is because this archive may eventually contain shows from various projects that had different values for these charges...)", MsgBoxStyle.Exclamation, "OK")

            ' The log records the fixed file name rather than the full path.
            ActivityLog("New DESTINATION Project File created: ZALVINIAProjectArchive_ARC.mdb")

        End If
    End Sub

    ''' <summary>
    ''' Picks an existing archive project database. The filter lists only files ending in _ARC.mdb,
    ''' which matches the name Button10 creates.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        'select destination project database file
        OpenFileDialog1.Title = "Destination Project Database Filename..."
        OpenFileDialog1.FileName = ""
        ' The pattern after "|" is what the dialog applies, so plain project files are hidden even
        ' though the label says *.mdb.
        OpenFileDialog1.Filter = "ZALVINIA Project Files (*.mdb)|*_ARC.mdb"
        OpenFileDialog1.InitialDirectory = driveMap & "\Projects"
        OpenFileDialog1.ShowDialog()

        'put the filename path into the text box
        If OpenFileDialog1.FileName = "" Then
            DText.Text = "Destination Project Database Filename"
        Else
            DText.Text = OpenFileDialog1.FileName
            ' The source prompt is checked so the list is enabled only when both ends are set.
            If Me.Stext.Text <> "Source Project Database Filename" Then Me.ShowList.Enabled = True
            ActivityLog("DESTINATION Project File: " & Me.DText.Text)
        End If
    End Sub

    ''' <summary>
    ''' Moves one show from the source project into the archive project in a fixed order: package
    ''' check, Financials rows, price-model and category tables, seating-chart tables, optional
    ''' project-level tables, the show's own table, and its theShows entry. Each table is copied
    ''' with copyTableAndData and dropped from the source only when the copy reports no error. CB1
    ''' to CB5 mark the stages reached.
    ''' </summary>
    Private Sub StartButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButn.Click
        ' theInnerPath holds the driveMap-relative path of the source that getGlbDataset and
        ' doExecute receive.
        Dim I As Integer, theInnerPath As String
        Dim thedataset As New DataSet
        ' Go_Boolean turns False as soon as any per-performance seating-chart copy fails, which
        ' skips the show table and theShows steps.
        Dim Go_Boolean As Boolean    'boolean as to whether we should move forward with the show tables after the Performances
        ' thePackageID receives the PackageID of the first Packages row for this show.
        Dim thePackageID As Integer   'package id if show is part of a subscription PKG
        Dim Result As MsgBoxResult

        ' Both buttons stay disabled for the run so the form cannot be closed mid-archive; each
        ' exit path below re-enables them.
        ExitButn.Enabled = False
        StartButn.Enabled = False

        'initialize status lights
        Me.CB1.Checked = False
        Me.CB2.Checked = False
        Me.CB3.Checked = False
        Me.CB4.Checked = False
        Me.CB5.Checked = False

        'check for errors
        If Me.Stext.Text = Me.DText.Text Then
            MsgBox("The SOURCE and DESTINATION databases are the same!", MsgBoxStyle.Information, "Sorry")
            ActivityLog("The SOURCE and DESTINATION databases are the same... archive canceled.")
            ExitButn.Enabled = True
            StartButn.Enabled = True
            Exit Sub
        End If

        ' -1 is the value Button9 leaves after filling the list, so this catches a run with no
        ' show clicked.
        If ShowList.SelectedIndex = -1 Then
            MsgBox("Please pick a show!", MsgBoxStyle.Information, "Sorry")
            StartButn.Enabled = True
            ExitButn.Enabled = True
            Exit Sub
        End If

        'setup progress bar
        ProgressBar2.Minimum = 0
        ' The bar starts at 0 of 1 and is re-ranged for each stage below.
        ProgressBar2.Maximum = 1
        ProgressBar2.Value = 0
        ProgressBar2.Visible = True

        'check for Subscription Package __________________________________________________________________________________
        ActivityLog("Checking PKG/Subscription status...")

        ' The same driveMap-relative cut as in Button9, e.g. "\Projects\Spring.mdb"; it relies on
        ' Stext having passed Button9's Projects check.
        theInnerPath = Stext.Text.Substring(Stext.Text.ToUpper.Replace("/", "\").IndexOf(driveMap.ToUpper.Replace("/", "\") & "\PROJECTS") + driveMap.Length)

        ' Apostrophes are doubled inside the quoted name, so "Kid's Show" becomes 'Kid''s Show' in
        ' the query.
        thedataset = theDBClass.getGlbDataset(theInnerPath, "SELECT * FROM [Packages] WHERE [ShowName]='" & ShowList.Text.Replace("'", "''") & "'")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Packages/Shows: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ExitButn.Enabled = True
            StartButn.Enabled = True
            Exit Sub
        End If
        If Not thedataset Is Nothing Then
            If thedataset.Tables(0).Rows.Count <> 0 Then
                ' Only the first matching package row is used.
                thePackageID = thedataset.Tables(0).Rows(0).Item("PackageID")
                thedataset.Clear()
                thedataset.Dispose()

                'get the name of the PKG from PACKAGE NAMES table by payer  ________________________________________________
                thedataset = theDBClass.getGlbDataset(theInnerPath, "SELECT * FROM [PackageNames] WHERE [PackageID]=" & thePackageID)
                ' Up to this point nothing has been changed in either database.
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error retrieving the Packages Names: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    ExitButn.Enabled = True
                    StartButn.Enabled = True
                    Exit Sub
                End If
                If Not thedataset Is Nothing Then

                    If thedataset.Tables(0).Rows.Count <> 0 Then
                        ' The package name is logged before the user is asked, so the log records
                        ' it even if the archive is cancelled.
                        ActivityLog("Show => " & Me.ShowList.Text & " is part of Package: " & thedataset.Tables(0).Rows(0).Item("PackageName"))

                        ' OK continues the archive; if PackageNames has no matching row, the run
                        ' continues without asking at all.
                        Result = MsgBox("The Show: " & Me.ShowList.Text & " is part of the Subscribers Package: " & thedataset.Tables(0).Rows(0).Item("PackageName") & vbCrLf & vbCrLf & _
                                    "Press 'OK' to continue archiving this show, 'CANCEL' otherwise", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Show is part of Subscribers Package")
                        ' Cancel exits before any record is copied or deleted.
                        If Result = MsgBoxResult.Cancel Then
                            ActivityLog("Archive of : " & Me.ShowList.Text & " canceled.")
                            thedataset.Clear()
                            thedataset.Dispose()
                            Me.StartButn.Enabled = True
                            ExitButn.Enabled = True
                            Exit Sub
                        End If

                    End If
                End If
            End If
        End If

        ' From here on the source and archive databases are changed.
        Me.Cursor = Cursors.WaitCursor
        ActivityLog("Archive Begun...")

        ' __________________________________________________________________________________________________________________
        'first copy ALL of this SHOW's Records from the SOURCE [Financials] Table to the TARGET [Financials] Table and then delete them from SOURCE
        ActivityLog("Financial Records Being Archived...")

        'get [Financials] Records for this show
        thedataset = theDBClass.getGlbDataset(theInnerPath, "SELECT * FROM [Financials] WHERE [Show]='" & ShowList.Text.Replace("'", "''") & "'")
        ' The Financials read happens before any write, so an error here leaves both databases
        ' unchanged.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving the Financials: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Me.Cursor = Cursors.Default
            ProgressBar2.Visible = False
            ExitButn.Enabled = True
            StartButn.Enabled = True
            Exit Sub
        End If

        'move them to the target table...
        If thedataset Is Nothing Then
            ' A Nothing dataset and an empty one are logged the same way, and the run goes on to
            ' the source delete, which then has no rows to remove.
            ActivityLog("No Financial Records for: " & Me.ShowList.Text)
        ElseIf thedataset.Tables(0).Rows.Count = 0 Then
            ActivityLog("No Financial Records for: " & Me.ShowList.Text)
        Else
            'FOR EACH Financial Record
            ProgressBar2.Value = 0
            ' The bar is re-ranged to the Financials row count for this stage.
            ProgressBar2.Maximum = thedataset.Tables(0).Rows.Count
            For I = 0 To thedataset.Tables(0).Rows.Count - 1

                'Insert this record into the target project archive database 
                theDBClass.InsertRow(thedataset, "Financials", I, "THEID", DText.Text)

                ' On an insert failure, all Financials rows for this show are deleted from the
                ' archive through doArchExecute, removing the partial copy. That also removes any
                ' rows for the same show name already in the archive. The source rows are
                ' untouched, because their delete comes after the loop.
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error inserting the Financial Data: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    ActivityLog("Clearing Financial Records from Archive...")
                    theDBClass.doArchExecute(DText.Text, "DELETE * FROM [Financials] WHERE [Show]='" & ShowList.Text.Replace("'", "''") & "'")

                    Me.Cursor = Cursors.Default
                    ProgressBar2.Visible = False
                    ExitButn.Enabled = True
                    StartButn.Enabled = True
                    Exit Sub
                End If
                ProgressBar2.Value += 1
                ' The form is repainted once per 100 rows, so 1,000 rows cause 10 repaints instead
                ' of 1,000.
                If ProgressBar2.Value Mod 100 = 0 Then Me.Refresh()
            Next

            'Clear the dataset
            thedataset.Clear()
            thedataset.Dispose()
        End If

        'Delete Financial Records for this Show from SOURCE table_________________________________________________________
        ActivityLog("Deleting SOURCE Financial Records...")
        ' The source rows are deleted only after every row was inserted without error; a failure
        ' here is reported and the run continues.
        theDBClass.doExecute(theInnerPath, "DELETE * FROM [Financials] WHERE [Show]='" & ShowList.Text.Replace("'", "''") & "'")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error deleting the SOURCE Financial records: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error deleting the SOURCE Financial records: " & theDBClass.DBErrorString)
        End If
        ' CB1 is checked even when the source delete reported an error.
        Me.CB1.Checked = True

        '_________________________________________________________________________________________________________________
        'move this performance's Price Model table from SOURCE database to the TARGET_________________________________________
        ProgressBar2.Value = 0
        ' The bar runs 0 to 10 for the two price-table steps, which set it to 4 and then 6.
        ProgressBar2.Maximum = 10
        ActivityLog("Copying Price Models")
        ' The table name is "PriceModels_" followed by the show name, so a show listed as "Gala"
        ' uses PriceModels_Gala.
        theDBClass.copyTableAndData(Stext.Text, "PriceModels_" & ShowList.Text, DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the PriceModels_" & ShowList.Text & " Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the PriceModels_" & ShowList.Text & " Table: " & theDBClass.DBErrorString)
        Else
            'delete the original table from source database
            ActivityLog("DELETING Price Models Table")
            ' The source table is dropped only on the branch where the copy succeeded, so a failed
            ' copy leaves it in the source.
            theDBClass.doExecute(theInnerPath, "DROP TABLE [PriceModels_" & ShowList.Text & "]")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error deleting the SOURCE PriceModels_" & ShowList.Text & " table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                ActivityLog("There was an error deleting the SOURCE PriceModels_" & ShowList.Text & " table: " & theDBClass.DBErrorString)
            End If
            ' The bar and CB2 advance only when the copy succeeded, even if the drop failed.
            ProgressBar2.Value = 4
            Me.CB2.Checked = True
            Me.Refresh()
        End If

        '_________________________________________________________________________________________________________________
        'move this performance's Price Model Category Names table from SOURCE database to the TARGET__________________________

        ActivityLog("Copying Price Model Categories")
        ' The category-name table is handled the same way: copy first, drop from the source only
        ' after a good copy.
        theDBClass.copyTableAndData(Stext.Text, "PrModelCategoryNames_" & ShowList.Text, DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the PrModelCategoryNames_" & ShowList.Text & " Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the PrModelCategoryNames_" & ShowList.Text & " Table: " & theDBClass.DBErrorString)
        Else
            'delete the original table from source database
            ActivityLog("DELETING Price Models Category Names Table")
            ' The brackets allow show names containing spaces in the DROP statement.
            theDBClass.doExecute(theInnerPath, "DROP TABLE [PrModelCategoryNames_" & ShowList.Text & "]")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error deleting the SOURCE PrModelCategoryNames_" & ShowList.Text & " table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                ActivityLog("There was an error deleting the SOURCE PrModelCategoryNames_" & ShowList.Text & " table: " & theDBClass.DBErrorString)
            End If
            ' CB3 marks that the category table was copied.
            ProgressBar2.Value = 6
            Me.CB3.Checked = True
            Me.Refresh()
        End If

        'get [ShowName] records for this show
        Go_Boolean = True ' preset this to True until a PERFORMANCE table definitively fails to copy
        ' The show's own table is read for its PerfId column, which names the per-performance
        ' seating-chart tables.
        thedataset = theDBClass.getGlbDataset(theInnerPath, "SELECT * FROM [" & ShowList.Text & "]")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving info from the " & ShowList.Text & " Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            Me.Cursor = Cursors.Default
            ProgressBar2.Visible = False
            ExitButn.Enabled = True
            StartButn.Enabled = True
            Exit Sub
        End If

        ' With no performance rows, every seating-chart step is skipped, including SC_<show>_0,
        ' and Go_Boolean stays True.
        If thedataset Is Nothing Then
            ActivityLog("No Performance Records for: " & Me.ShowList.Text)
        ElseIf thedataset.Tables(0).Rows.Count = 0 Then
            ActivityLog("No Performance Records for: " & Me.ShowList.Text)
        Else
            ProgressBar2.Maximum = thedataset.Tables(0).Rows.Count

            '___________________________________________________________________________________________________________
            'SC_ SeatingChart Performance Tables __________isolated
            ActivityLog("Copying Performance Seating Chart SC_" & ShowList.Text & "_0")
            ' SC_<show>_0 is handled once before the loop; a failure here is reported but does not
            ' clear Go_Boolean.
            theDBClass.copyTableAndData(Stext.Text, "SC_" & ShowList.Text & "_0", DText.Text)
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error copying the SC_" & ShowList.Text & "_0 Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                ActivityLog("There was an error copying the SC_" & ShowList.Text & "_0 Table: " & theDBClass.DBErrorString)
            Else
                'delete the original table from source database
                ActivityLog("Deleting SOURCE Performance Seating Chart SC_" & ShowList.Text & "_0 Table")
                theDBClass.doExecute(theInnerPath, "DROP TABLE [SC_" & ShowList.Text & "_0]")
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error deleting the SOURCE SC_" & ShowList.Text & "_0 Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    ActivityLog("There was an error deleting the SOURCE SC_" & ShowList.Text & "_0 Table: " & theDBClass.DBErrorString)
                End If
            End If

            'FOR EACH Performance for this SHOW...
            ProgressBar2.Value = 0
            ' The bar counts one step per performance row.
            ProgressBar2.Maximum = thedataset.Tables(0).Rows.Count
            For I = 0 To thedataset.Tables(0).Rows.Count - 1

                '___________________________________________________________________________________________________________
                'SC_ Seating Chart Performance Tables ____________________
                ActivityLog("Copying Performance Seating Chart SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId"))
                ' Each performance's table name is the show name plus its PerfId, e.g. show "Gala"
                ' with PerfId 3 gives SC_Gala_3.
                theDBClass.copyTableAndData(Stext.Text, "SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId"), DText.Text)
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error copying the SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId") & " Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                    ActivityLog("There was an error copying the SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId") & " Table: " & theDBClass.DBErrorString)
                    ' One failed performance copy is enough to skip the later show-level steps, so
                    ' the show table that lists PerfIds stays in the source.
                    Go_Boolean = False
                Else
                    'delete the original table from source database
                    ActivityLog("Deleting SOURCE Performance Seating Chart SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId"))
                    ' A drop failure is reported but does not clear Go_Boolean, because the table
                    ' already exists in the archive.
                    theDBClass.doExecute(theInnerPath, "DROP TABLE [SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId") & "]")
                    If theDBClass.DBErrorString <> "" Then
                        MsgBox("There was an error deleting the SOURCE SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId") & " Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                        ActivityLog("There was an error deleting the SOURCE SC_" & ShowList.Text & "_" & thedataset.Tables(0).Rows(I).Item("PerfId") & " Table: " & theDBClass.DBErrorString)
                    End If
                End If
                ' The bar advances whether or not this performance's tables moved.
                ProgressBar2.Value += 1
            Next
            'Clear the dataset
            thedataset.Clear()
            ' The performance dataset is released before the show-level steps.
            thedataset.Dispose()
        End If

        ' _________________________________________________________________________________________________________________
        'OK, now move ALL of this SHOW's tables from the SOURCE database to the TARGET__________________________________________
        '
        If Not Go_Boolean Then GoTo archive_finished

        ' Reached only when Go_Boolean is still True. CB4 marks that the seating-chart stage
        ' finished without a copy failure.
        Me.CB4.Checked = True
        ProgressBar2.Value = 0
        ' The bar is re-ranged to 8 and then set to 1, leaving steps 2 through 7 for the remaining
        ' stages.
        ProgressBar2.Maximum = 8
        ProgressBar2.Value = 1

        'Copy the "Project" Level Tables only once...
        If Not CheckBox1.Checked Then GoTo do_the_show_table

        '___________________________________________________________________________________________________________
        'MediaSource Tables ____________________
        ActivityLog("Copying MEDIA SOURCES Table")
        ' The project-level tables (MediaSources, CSA, CSCategories, TheaterSections) are copied
        ' only when CheckBox1 is ticked. Unlike the show tables, none of them is dropped from the
        ' source, and a failed copy is only reported.
        theDBClass.copyTableAndData(Stext.Text, "MediaSources", DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the MediaSources Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the MediaSources Table: " & theDBClass.DBErrorString)
        End If

        ' Progress advances even when the copy failed.
        ProgressBar2.Value = 2

        '___________________________________________________________________________________________________________
        'COmpseat Categories Tables ____________________
        ActivityLog("Copying CSA Table")
        ' The CSA table follows the same copy-only pattern.
        theDBClass.copyTableAndData(Stext.Text, "CSA", DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the CSA Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the CSA Table: " & theDBClass.DBErrorString)
        End If

        ProgressBar2.Value = 3

        '___________________________________________________________________________________________________________
        'CompSeat Categories Tables ____________________
        ActivityLog("Copying CSCategories Table")
        ' CSCategories is copied without a drop, like the other project-level tables.
        theDBClass.copyTableAndData(Stext.Text, "CSCategories", DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the CSCategories Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the CSCategories Table: " & theDBClass.DBErrorString)
        End If

        ProgressBar2.Value = 4

        '___________________________________________________________________________________________________________
        'Theater Sections Tables ____________________
        ActivityLog("Copying TheaterSections Table")
        ' TheaterSections is the last project-level table copied.
        theDBClass.copyTableAndData(Stext.Text, "TheaterSections", DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the TheaterSections Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the TheaterSections Table: " & theDBClass.DBErrorString)
        End If

        ProgressBar2.Value = 5

' A jump lands here directly when CheckBox1 is unticked, skipping the four project-level tables.
do_the_show_table:

        ' ______ Then, copy the Show Level Tables_____________________________________________________________________________
        '___________________________________________________________________________________________________________
        'SHOW Tables ____________________
        ActivityLog("Copying " & Me.ShowList.Text & " Table")
        ' The show table is copied after its seating charts, because the loop above read PerfIds
        ' from it before it could be dropped.
        theDBClass.copyTableAndData(Me.Stext.Text, ShowList.Text, DText.Text)
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error copying the " & Me.ShowList.Text & " Table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error copying the " & Me.ShowList.Text & " Table: " & theDBClass.DBErrorString)
        Else
            'delete the original table from source database
            ActivityLog("DELETING " & Me.ShowList.Text & "Table")
            ' The table is dropped only after a successful copy.
            theDBClass.doExecute(theInnerPath, "DROP TABLE [" & Me.ShowList.Text & "]")
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error deleting the SOURCE " & ShowList.Text & " table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                ActivityLog("There was an error deleting the SOURCE " & Me.ShowList.Text & " table: " & theDBClass.DBErrorString)
            End If
        End If

        ' Progress reaches 6 whether or not the show table moved.
        ProgressBar2.Value = 6


        '__________________________________________________________________________
        'move the entry for this show from TheShows table in SOURCE to the TheShows table in TARGET
        thedataset = theDBClass.getGlbDataset(theInnerPath, "SELECT * FROM [theShows] WHERE [TheShows]='" & ShowList.Text.Replace("'", "''") & "_1'")
        ' The theShows entry is looked up as the show name plus "_1", restoring the suffix that
        ' Button9 removed for the list.
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error retrieving this SHOW's info from TheSHOWS table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error retrieving this SHOW's info from TheSHOWS table: " & theDBClass.DBErrorString)
            Me.Cursor = Cursors.Default
            ProgressBar2.Visible = False
            ExitButn.Enabled = True
            StartButn.Enabled = True
            Exit Sub
        End If

        'insert row
        If thedataset Is Nothing Then
            ' A missing theShows entry is logged but not treated as an error, and the source
            ' delete below still runs.
            ActivityLog("No [TheShows] Entry for: " & Me.ShowList.Text)
        ElseIf thedataset.Tables(0).Rows.Count = 0 Then
            ActivityLog("No [TheShows] Entry for: " & Me.ShowList.Text)
        Else
            'Insert this record into the target project archive database 
            theDBClass.InsertRow(thedataset, "theShows", 0, "SHOWID", DText.Text)

            'check for errors
            If theDBClass.DBErrorString <> "" Then
                ' An insert failure exits before the source entry is deleted; tables already moved
                ' stay in the archive.
                MsgBox("There was an error inserting [TheShows] Entry: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
                ActivityLog("There was an error inserting [TheShows] Entry: " & theDBClass.DBErrorString)
                Me.Cursor = Cursors.Default
                ProgressBar2.Visible = False
                StartButn.Enabled = True
                ExitButn.Enabled = True
                Exit Sub
            End If
        End If

        ' InsertRow received only row index 0, so only the first matching theShows row is copied.
        ProgressBar2.Value = 7
        'then, delete this entry from source [TheShows] table...
        ActivityLog("DELETING " & Me.ShowList.Text & " entry in [theShows] table")
        ' The source entry is deleted after the archive insert, so a failure above keeps it in the
        ' source.
        theDBClass.doExecute(theInnerPath, "DELETE * FROM [TheShows] WHERE [TheShows]='" & ShowList.Text.Replace("'", "''") & "_1'")
        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error deleting this SHOW's info from the SOURCE TheSHOWS table: " & theDBClass.DBErrorString, MsgBoxStyle.Exclamation, "Sorry")
            ActivityLog("There was an error deleting this SHOW's info from the SOURCE TheSHOWS table: " & theDBClass.DBErrorString)
        End If
        ' CB5 marks that the show-level stage finished.
        Me.CB5.Checked = True

' Reached at the normal end or by the jump when a performance copy failed; in that case CB4 and
' CB5 stay unchecked, showing where the run stopped.
archive_finished:

        ' The repaint updates the status boxes before the final message.
        Me.Refresh()
        ActivityLog("Archive Complete...")
        ProgressBar2.Visible = False
        ExitButn.Enabled = True
        StartButn.Enabled = True
        Me.Cursor = Cursors.Default
        ' The same "Archive Complete" message is shown whether or not the show-level steps were
        ' skipped.
        MsgBox("Archive Complete")
    End Sub

#End Region

#Region "Archive any mdb - COPY or MOVE"
    ''' <summary>
    ''' Picks any database file to copy or move, starting in MT_DBases; a cancel restores the prompt
    ''' text that Button11 checks.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SrcMDBButn.Click
        'Select MDb to MOVE or COPy
        OpenFileDialog1.Title = "Source Database Filename..."
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "ZALVINIA Files (*.mdb)|*.mdb"
        OpenFileDialog1.InitialDirectory = driveMap & "\MT_DBases"
        OpenFileDialog1.ShowDialog()

        'put the filename path into the text box
        If OpenFileDialog1.FileName = "" Then
            ' This prompt text must match the one Button11 compares against.
            txtMDBSrc.Text = "Source Database Filename"
        Else
            txtMDBSrc.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Picks the destination folder for the general copy or move. Cancel restores the prompt text,
    ''' and the MT_Dbases folder itself is refused without regard to case.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        'set where we want to move the file to
        FolderBrowserDialog1.ShowNewFolderButton = True
        FolderBrowserDialog1.SelectedPath = ""
        FolderBrowserDialog1.ShowDialog()

        'put the path name in the destination textbox
        If FolderBrowserDialog1.SelectedPath = "" Then
            ' Button11 tests for exactly this prompt text.
            txtMDBDest.Text = "Destination for ARCHIVE Database Folder"
        Else
            txtMDBDest.Text = FolderBrowserDialog1.SelectedPath
            'make sure dest is not a project folder ...
            If UCase(txtMDBDest.Text) = UCase(driveMap & "\MT_Dbases") Then
                ' The refused folder is replaced by the prompt text so Button11 will not run with
                ' it.
                MsgBox("You can not move the Archive into the main NT_Dbases folder...Please choose another folder...", MsgBoxStyle.Critical, "Sorry")
                txtMDBDest.Text = "Destination for ARCHIVE Database Folder"
                txtMDBDest.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like Button3 for any database file: it checks both prompt texts, asks before
    ''' overwriting, then copies when RB3 is checked and otherwise moves the file.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        'Move/Copy the MDB file to the archive folder...
        Dim MSGR As MsgBoxResult

        'check for errors
        If txtMDBSrc.Text = "Source Database Filename" Then
            MsgBox("Please select a Source Database File...", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If
        If txtMDBDest.Text = "Destination for ARCHIVE Database Folder" Then
            MsgBox("Please select a Destination Folder", MsgBoxStyle.Information, "Sorry")
            Exit Sub
        End If

        'build destination path and see if file exists
        Dim doStr As String = txtMDBDest.Text
        ' The source name keeps its leading separator, so "E:\Bak" and "\Old.mdb" make
        ' "E:\Bak\Old.mdb".
        Dim SourceFileName As String = txtMDBSrc.Text.Substring(txtMDBSrc.Text.LastIndexOfAny("\/".ToCharArray()))
        doStr &= SourceFileName

        If System.IO.File.Exists(doStr) Then
            ' The prompt shows only the file name after the last backslash.
            MSGR = MsgBox("Overwrite this file: " & doStr.Substring(doStr.LastIndexOf("\") + 1), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File Exists!")
            If MSGR = MsgBoxResult.No Then Exit Sub
        End If

        'move or copy the file...
        Try
            ' RB3 checked means copy, leaving the source in place.
            If RB3.Checked = True Then
                'COPY (Snapshot)
                System.IO.File.Copy(Me.txtMDBSrc.Text, doStr, True)
            Else
                'MOVE (Archive)
                If System.IO.File.Exists(doStr) Then System.IO.File.Delete(doStr)
                ' The existing target was deleted on the line before, because File.Move fails when
                ' the target is present; the user already agreed to overwrite it.
                System.IO.File.Move(Me.txtMDBSrc.Text, doStr)
            End If

        Catch ex As Exception
            ' IIf names the operation from RB3, matching the branch that was attempted.
            MsgBox("There was an Error " & IIf(RB3.Checked, "copying", "moving") & " the file to the archive folder: " & ex.Message)
            Exit Sub
        End Try

        ' Shown only when no exception was raised.
        MsgBox("Database " & IIf(RB3.Checked, "copied", "moved") & "...", MsgBoxStyle.Information, "Archive Complete")
    End Sub

#End Region


End Class
