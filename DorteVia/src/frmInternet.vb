' Lists every show found in the non-archive project databases, lets the user tick which
' performances of the selected show allow internet sale, and saves those ticks back to that show's
' table. The Send button rebuilds ShowsAndPerfs.txt in the CGI_DATA folder from the stored ticks
' of all listed shows, grouping performances by show in order of each show's earliest date. The
' check box runs a generated batch file that swaps the live sales page for its _dwn or _up copy.
' Event handlers share state through changesMade, OldIndex and ignoreThis.
Option Explicit On

Imports System.Data
Imports System.IO

Public Class frmInternet

    ''' <summary>
    ''' Set when the form loads and cleared by the Exit button, so other code can reach the open
    ''' instance or see that none is open.
    ''' </summary>
    Public Shared Form As frmInternet

    ''' <summary>
    ''' Set by the PerfList handlers; a show change or Send asks whether to save while it is True.
    ''' </summary>
    Dim changesMade As Boolean = False
    ''' <summary>
    ''' Index of the show whose performances PerfList currently holds; Save reads it because the
    ''' selection may already have moved when Save runs.
    ''' </summary>
    Dim OldIndex As Integer
    ''' <summary>
    ''' Starts True so check events raised while the form fills are not counted as user changes; it
    ''' becomes False after the first performance list loads.
    ''' </summary>
    Dim ignoreThis As Boolean = True

    ''' <summary>
    ''' Parallel arrays filled by Send, one slot per performance starting at index 1; slot 0 is
    ''' never written.
    ''' </summary>
    Dim theProjs(0) As String
    Dim theShows(0) As String
    Dim theShowIDs(0) As Integer
    Dim theShowListIDs(0) As Integer
    Dim thePerfs(0) As Date
    Dim thePerfIDs(0) As Integer
    Dim isInternet(0) As Boolean

    Private Sub frmInternet_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Form = Me

        ' Either path left empty disables every control that would use it, and the show list is
        ' not loaded.
        If ZALVINIAInternetSalesCGI_DATAPATH = "" Or ZALVINIAInternetSalesPATH = "" Then
            MsgBox("The 'ZALVINIAInternetSalesCGI_DATA' or 'ZALVINIAInternetSales' values in the DorteVia.config file are required...", MsgBoxStyle.Critical, "Sorry")
            Panel1.Enabled = False
            SendButn.Enabled = False
            CheckBox1.Enabled = False
            Exit Sub
        End If


        Dim ProjFiles() As String = Directory.GetFiles(DorteViaMODULE.driveMap + "\Projects\", "*.mdb")
        Dim theProj As String
        Dim i2, i3 As Integer

        Dim theData As New System.Data.DataSet
        Dim theShow As String

        For i2 = 0 To UBound(ProjFiles)

            theProj = ProjFiles(i2)
            theProj = theProj.Substring(theProj.LastIndexOfAny("\/".ToCharArray()) + 1)
            ' Any project file whose name contains "_ARC" is left out of the list.
            If theProj.LastIndexOf("_ARC") = -1 Then

                theData = theDBClass.getGlbDataset("Projects\" + theProj, "SELECT * FROM [theShows] ORDER BY [theShows]")

                ' A failing project only shows a message; the loop carries on with the next file.
                If theDBClass.DBErrorString <> "" Then
                    MsgBox("There was an error opening the Project File: " + theProj + " :" + theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
                End If

                If Not (theData Is Nothing OrElse theData.Tables(0).Rows.Count = 0) Then
                    For i3 = 0 To theData.Tables(0).Rows.Count - 1
                        theShow = CStr(theData.Tables(0).Rows(i3).Item("theShows"))
                        ' The last two characters of each stored show name are dropped before
                        ' display, and that shortened name is later used as the performance table
                        ' name.
                        theShow = theShow.Substring(0, theShow.Length - 2)
                        ' Item text is "Show - [Project]", padding, then "|showID"; other methods
                        ' parse it back through " - [", the brackets and the last "|".
                        ShowList.Items.Add(theShow + " - [" + theProj.Substring(0, theProj.Length - 4) + "]" + Space(100) + "|" & theData.Tables(0).Rows(i3).Item("showID"))
                    Next
                End If
            End If
        Next

        ' Selecting the first item raises SelectedIndexChanged, which fills PerfList for it.
        If ShowList.Items.Count <> 0 Then ShowList.SelectedIndex = 0


    End Sub

    Private Sub ExitButn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitButn.Click
        Dispose()
        Form = Nothing
    End Sub

    Private Sub ShowList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ShowList.SelectedIndexChanged

        Dim i As Integer
        Dim ShowProj As String
        Dim rs As System.Data.DataSet


        ' Save runs against OldIndex, the show that was showing before this change, so pending
        ' ticks go to the right table.
        If changesMade Then
            Dim response As DialogResult

            response = MsgBox("You have modified at least one performance..." + vbCrLf + vbCrLf + " Do you want to save these changes?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Save Changes?")
            If response = DialogResult.Yes Then
                Call Savebutn_Click(sender, e)
            Else
                changesMade = False
            End If
        End If
        If ShowList.SelectedIndex = -1 Then Exit Sub
        OldIndex = ShowList.SelectedIndex

        PerfList.Items.Clear()

        ShowProj = ShowList.Text
        ' "Hamlet - [Summer]   |7" yields "Summer]…" and then "Summer.mdb".
        ShowProj = ShowProj.Substring(ShowProj.IndexOf("[") + 1)
        ShowProj = ShowProj.Substring(0, ShowProj.IndexOf("]")) + ".mdb"

        rs = New DataSet
        rs = theDBClass.getGlbDataset("Projects\" + ShowProj, "Select * FROM [" + ShowList.Text.Substring(0, ShowList.Text.IndexOf(" - [")) + "] ORDER BY [Performances]")

        If theDBClass.DBErrorString <> "" Then
            MsgBox("There was an error opening the Project File: " + ShowProj + " :" + theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
            ' Clearing the selection raises this handler again, which exits at the -1 check.
            ShowList.SelectedIndex = -1
            Exit Sub
        End If


        If Not (rs Is Nothing OrElse rs.Tables(0).Rows.Count = 0) Then
            ' Blocks the ItemCheck events raised by SetItemChecked below from setting changesMade.
            ignoreThis = True

            For i = 0 To rs.Tables(0).Rows.Count - 1
                ShowProj = Format(rs.Tables(0).Rows(i).Item("Performances"), "ddd MMM dd, yyyy  hh:mm tt")
                ' The performance ID follows the last "|", and Save splits on that character to
                ' read it back.
                ShowProj = ShowProj + Space(255) + "|" & rs.Tables(0).Rows(i).Item("PerfID")
                PerfList.Items.Add(ShowProj)
                ' Only performances on a later calendar day than today show their stored tick; "d"
                ' counts day boundaries, so tomorrow gives -1 and later today gives 0. Other rows
                ' stay unticked, so a save writes False for them.
                If (Year(Now) <= Year(CDate(rs.Tables(0).Rows(i).Item("Performances"))) _
                    AndAlso DateDiff("d", CDate(rs.Tables(0).Rows(i).Item("Performances")), Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0) Then
                    PerfList.SetItemChecked(PerfList.Items.Count - 1, CType(rs.Tables(0).Rows(i).Item("InternetSale"), Boolean))
                End If
            Next

            rs.Clear()
            rs.Dispose()

        End If


        ignoreThis = False
    End Sub

    Private Sub Savebutn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Savebutn.Click
        Dim i As Integer
        Dim showEntry As String
        Dim theProjX As String
        Dim sb As String()
        Dim u As Integer


        ' With an empty show list OldIndex points at nothing, so the method stops.
        If ShowList.Items.Count = 0 Then Exit Sub
        theProjX = CStr(ShowList.Items.Item(OldIndex))
        theProjX = theProjX.Substring(theProjX.IndexOf("[") + 1)
        theProjX = theProjX.Substring(0, theProjX.IndexOf("]")) + ".mdb"


        showEntry = CStr(ShowList.Items.Item(OldIndex))

        For i = 0 To PerfList.Items.Count - 1
            Dim x As String = PerfList.Items.Item(i).ToString
            ' The part after "|" is the PerfID written into the item text when the list was
            ' filled.
            sb = x.Split(New Char() {"|"c})
            u = CInt(sb(1))

            ' One UPDATE per performance; CStr of the Boolean gives "True" or "False" in the SQL
            ' text.
            theDBClass.doExecute("Projects\" + theProjX, "UPDATE [" + showEntry.Substring(0, showEntry.IndexOf(" - [")) + "] SET [InternetSale]=" + CStr(IIf(PerfList.GetItemCheckState(i) = CheckState.Checked, True, False)) + " WHERE [PerfID]=" + CStr(u))

            ' Rows before the failing one are already written; the loop stops here, so later rows
            ' are not.
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error updating the performance info: " + theProjX + " :" + theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
                ShowList.SelectedIndex = -1
                Exit Sub
            End If
        Next
        ' Reached only when every row updated without a database error.
        changesMade = False
        MsgBox("Changes Saved !", MsgBoxStyle.Exclamation, "OK")

    End Sub

    Private Sub PerfList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PerfList.SelectedIndexChanged
        ' Both PerfList handlers only flag pending changes, and only after loading has finished.
        If ignoreThis Then Exit Sub
        changesMade = True
    End Sub

    Private Sub PerfList_ItemCheck(ByVal sender As Object, ByVal e As ItemCheckEventArgs) Handles PerfList.ItemCheck
        If ignoreThis Then Exit Sub
        changesMade = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged

        If ignoreThis Then Exit Sub

        Dim response As DialogResult
        response = MsgBox("You are about to " + CStr(IIf(CheckBox1.Checked = False, "DISABLE ALL INTERNET SALES", "RE-ENABLE INTERNET SALES")), MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Are You Sure")
        If response = DialogResult.No Then
            ' Re-setting the check box raises this handler again; ignoreThis makes that nested
            ' call return at once, so the box, colour and text return to their previous state with
            ' no batch file run.
            ignoreThis = True
            If CheckBox1.Checked = False Then
                CheckBox1.Checked = True
                Panel2.BackColor = Color.Lime
                CheckBox1.Text = "Internet Sales are ENABLED"
            Else
                CheckBox1.Checked = False
                Panel2.BackColor = Color.Red
                CheckBox1.Text = "Internet Sales are DISABLED"
            End If
            ignoreThis = False
            Exit Sub
        End If

        If CheckBox1.Checked = False Then

            ' An existing batch file is run as it is, so a changed ZALVINIAInternetSalesPATH only takes
            ' effect once the file is deleted.
            If File.Exists(Application.StartupPath + "\TSSsalesDWN.bat") Then
            Else
                ' Write the batch file to copy the internet sales file to be disabled.
                Dim sr As StreamWriter = New StreamWriter(Application.StartupPath + "\TSSsalesDWN.bat")
                ' Copies the _dwn page and its resource file over ZALVINIA_sales_1.aspx.
                sr.WriteLine("copy """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1_dwn.aspx"" """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1.aspx""")
                sr.WriteLine("copy """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1_dwn.aspx.resx"" """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1.aspx.resx""")
                sr.WriteLine("Rem")
                sr.WriteLine("Rem")
                sr.WriteLine("pause")
                sr.Flush()
                sr.Close()
            End If

            ' Wait is False, so the colour and text below change right away, before the copy has
            ' run and whether or not it succeeds.
            Shell(Application.StartupPath + "\TSSsalesDWN.bat", AppWinStyle.NormalFocus, False, -1)

            Panel2.BackColor = Color.Red
            CheckBox1.Text = "Internet Sales are DISABLED"

        Else

            If File.Exists(Application.StartupPath + "\TSSsalesUP.bat") Then
            Else
                ' Write the batch file to copy the internet sales file to be enabled.
                Dim sr As StreamWriter = New StreamWriter(Application.StartupPath + "\TSSsalesUP.bat")
                ' Copies the _up page and its resource file over ZALVINIA_sales_1.aspx.
                sr.WriteLine("copy """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1_up.aspx"" """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1.aspx""")
                sr.WriteLine("copy """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1_up.aspx.resx"" """ + ZALVINIAInternetSalesPATH + "\ZALVINIA_sales_1.aspx.resx""")
                sr.WriteLine("Rem")
                sr.WriteLine("Rem")
                sr.WriteLine("pause")
                sr.Flush()
                sr.Close()
            End If

            ' Runs asynchronously, in the same way as the disable batch file.
            Shell(Application.StartupPath + "\TSSsalesUP.bat", AppWinStyle.NormalFocus, False, -1)

            Panel2.BackColor = Color.Lime
            CheckBox1.Text = "Internet Sales are ENABLED"

        End If

    End Sub

    Private Sub SendButn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SendButn.Click

        Dim hitZALVINIAInternetSales As StreamWriter
        Dim srI As StreamReader

        Dim r, ir, ir2, w As Integer
        Dim response As DialogResult
        Dim rs As DataSet
        Dim Shows As String
        Dim theBaseFolder As String
        Dim showProj As String

        ' Saving first means the Send, which reads the ticks from the databases, includes unsaved
        ' changes.
        If changesMade Then
            response = MsgBox("You have modified at least one performance..." + vbCrLf + vbCrLf + " Do you want to save these changes?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Save Changes?")
            If response = DialogResult.Yes Then
                Call Savebutn_Click(sender, e)
            Else
                changesMade = False
            End If
        End If

        Try
            'create the shows and performances file that will be passed to CGI_DATA showing only Shows/Performances that allow internet sale
            File.Delete(ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs1.txt")
        Catch ex As System.Exception
        End Try


        ' get the "Projects Folder Base from the existing ShowsAndPerfs.txt file
        srI = New StreamReader(ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs.txt")

        ' Only the first line is read; it is expected to be a PROJ_NAME line when the file holds
        ' any show.
        theBaseFolder = srI.ReadLine
        srI.Close()

        ' An empty file has no PROJ_NAME line, so the base comes from ZALVINIAInternetSalesNoShowsYet
        ' with exactly one separator before "Projects\".
        If theBaseFolder Is Nothing Then
            ' Adds exactly one separator: "D:\Data" and "D:\Data\" both become
            ' "D:\Data\Projects\".
            theBaseFolder = ZALVINIAInternetSalesNoShowsYet

            If theBaseFolder.Substring(theBaseFolder.Length - 1, 1) <> "\" Then
                theBaseFolder = theBaseFolder + "\Projects\"
            Else
                theBaseFolder = theBaseFolder + "Projects\"
            End If
        Else
            ' "PROJ_NAME:D:\\Data\\Projects\\Summer.mdb" drops its 10-character prefix, collapses
            ' to "D:\Data\Projects\Summer.mdb", and keeps up to and including the last
            ' "\Projects\", giving "D:\Data\Projects\".
            theBaseFolder = theBaseFolder.Substring(theBaseFolder.IndexOf("PROJ_NAME:") + 10)
            theBaseFolder = theBaseFolder.Replace("\\", "\")
            theBaseFolder = theBaseFolder.Substring(0, theBaseFolder.LastIndexOf("\Projects\") + 10)
        End If


        ' The new list goes to ShowsAndPerfs1.txt first and replaces ShowsAndPerfs.txt only once
        ' it is fully written.
        hitZALVINIAInternetSales = New StreamWriter(ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs1.txt")

        ' Next free slot in the parallel arrays; slot 0 stays unused.
        w = 1
        rs = New DataSet


        ' First get and add the shows and performances list
        For ir = 0 To ShowList.Items.Count - 1
            Shows = ShowList.Items.Item(ir).ToString
            Shows = Shows.Substring(Shows.IndexOf("[") + 1)
            showProj = Shows.Substring(0, Shows.IndexOf("]")) + ".mdb"

            Shows = ShowList.Items.Item(ir).ToString
            Try

                rs.Clear()
                rs.Dispose()
                rs = Nothing
            Catch ex As System.Exception
            End Try

            rs = New DataSet
            rs = theDBClass.getGlbDataset("Projects\" + showProj, "Select * FROM [" + Shows.Substring(0, Shows.IndexOf(" - [")) + "] ORDER BY [Performances]")

            ' Closing the writer leaves a partial ShowsAndPerfs1.txt, while ShowsAndPerfs.txt
            ' stays unchanged.
            If theDBClass.DBErrorString <> "" Then
                MsgBox("There was an error retrieving the Show/Performance info: " + Shows + " :" + theDBClass.DBErrorString, MsgBoxStyle.Critical, "Sorry")
                hitZALVINIAInternetSales.Close()
                ShowList.SelectedIndex = -1
                Exit Sub
            End If

            If Not (rs Is Nothing OrElse rs.Tables(0).Rows.Count = 0) Then

                ' Each new bound comes from UBound(theShows), so theShows must be resized last or
                ' the later arrays would grow twice.
                ReDim Preserve thePerfs(UBound(theShows) + rs.Tables(0).Rows.Count)
                ReDim Preserve thePerfIDs(UBound(theShows) + rs.Tables(0).Rows.Count)
                ReDim Preserve isInternet(UBound(theShows) + rs.Tables(0).Rows.Count)

                ReDim Preserve theShowListIDs(UBound(theShows) + rs.Tables(0).Rows.Count)

                ReDim Preserve theShowIDs(UBound(theShows) + rs.Tables(0).Rows.Count)
                ReDim Preserve theProjs(UBound(theShows) + rs.Tables(0).Rows.Count)
                ReDim Preserve theShows(UBound(theShows) + rs.Tables(0).Rows.Count)

                For r = 0 To rs.Tables(0).Rows.Count - 1

                    Shows = ""

                    ' Backslashes are doubled in the written path, matching the "\\" that the
                    ' base-folder parsing above collapses.
                    theProjs(w) = theBaseFolder + showProj
                    theProjs(w) = theProjs(w).Replace("\", "\\")


                    ' Every performance of a show carries that show's ID, its name and its
                    ' ShowList index, which together identify the show in the grouping pass.
                    theShowIDs(w) = CInt(ShowList.Items(ir).ToString.Substring(ShowList.Items(ir).ToString.LastIndexOf("|") + 1))
                    theShows(w) = ShowList.Items(ir).ToString.Substring(0, ShowList.Items(ir).ToString.IndexOf(" - ["))
                    theShowListIDs(w) = ir
                    thePerfs(w) = CDate(rs.Tables(0).Rows(r).Item("Performances"))
                    thePerfIDs(w) = CInt(rs.Tables(0).Rows(r).Item("PerfID"))
                    ' The flag is taken straight from the database, with no date test.
                    isInternet(w) = CBool(rs.Tables(0).Rows(r).Item("InternetSale"))

                    w = w + 1

                Next r
            End If
        Next ir

        Dim theINshow As String
        Dim theDateIDX As Integer
        Dim theDateX As Date
        Dim countInternetShowImages As Integer

        ' This date is the upper bound for the search: only performances earlier than it can be
        ' picked, and written ones are set to it so they drop out.
        theDateX = CDate("10/06/2029")
        For ir = 1 To UBound(theShows)

            theDateIDX = 0
            ' Finds the earliest performance not yet written, together with its slot.
            For ir2 = 1 To UBound(theShows)
                If DateTime.Compare(thePerfs(ir2), theDateX) < 0 Then
                    theDateX = thePerfs(ir2)
                    theDateIDX = ir2
                End If
            Next ir2


            ' No performance left below the bound means every show has been handled.
            If theDateIDX = 0 Then Exit For
            theDateX = CDate("10/06/2029")

            theINshow = theShows(theDateIDX)

            countInternetShowImages = 0
            ' A show's rows are contiguous and sorted by date, so its earliest remaining row is
            ' its first, and scanning forward from it reaches all of its performances.
            For ir2 = theDateIDX To UBound(theShows)
                If theINshow = theShows(ir2) AndAlso theShowListIDs(ir2) = theShowListIDs(theDateIDX) Then
                    If isInternet(ir2) Then countInternetShowImages = countInternetShowImages + 1
                End If
            Next ir2

            ' Shows with no internet-sale performance are left out of the file, though their rows
            ' are still marked as done. For example, show B on Mar 1 and show A on Mar 5 and Mar 9
            ' are written as B first, then A.
            If countInternetShowImages > 0 Then

                hitZALVINIAInternetSales.WriteLine("PROJ_NAME:" + theProjs(theDateIDX))
                hitZALVINIAInternetSales.WriteLine("SHOW_NAME:" + theShows(theDateIDX))
                hitZALVINIAInternetSales.WriteLine("SHOW_ID:" + CStr(theShowIDs(theDateIDX)))
                hitZALVINIAInternetSales.WriteLine("PERF_COUNT:" + CStr(countInternetShowImages))

                For ir2 = theDateIDX To UBound(theShows)

                    If theINshow = theShows(ir2) AndAlso theShowListIDs(ir2) = theShowListIDs(theDateIDX) Then
                        If isInternet(ir2) Then
                            ' CStr gives the date in the current culture's format.
                            hitZALVINIAInternetSales.WriteLine("PERF_DT:" + CStr(thePerfs(ir2)))
                            hitZALVINIAInternetSales.WriteLine("PERF_ID:" + CStr(thePerfIDs(ir2)))
                        End If
                        ' Marks every row of this show as done, whether or not it was written.
                        thePerfs(ir2) = CDate("10/06/2029")
                    End If

                Next ir2
            Else
                For ir2 = theDateIDX To UBound(theShows)
                    If theINshow = theShows(ir2) AndAlso theShowListIDs(ir2) = theShowListIDs(theDateIDX) Then
                        thePerfs(ir2) = CDate("10/06/2029")
                    End If
                Next ir2
            End If

        Next

        ' The writer must be closed before the file is copied below.
        hitZALVINIAInternetSales.Flush()
        hitZALVINIAInternetSales.Close()

        Try

            ' If any step here fails the message is shown and the success message is skipped,
            ' which can leave either file in place.
            File.Delete(ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs.txt")

            File.Copy(ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs1.txt", ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs.txt", True)

            File.Delete(ZALVINIAInternetSalesCGI_DATAPATH + "\ShowsAndPerfs1.txt")

        Catch ex As System.Exception
            MsgBox("There was an error..." + ex.Message + vbCrLf + vbCrLf + "Please Try Again.", MsgBoxStyle.Critical, "Sorry")
            Exit Sub
        End Try

        MsgBox("ZALVINIA Internet Data Files have been Updated!", MsgBoxStyle.Exclamation, "ZALVINIA Internet Sales")

    End Sub
End Class
