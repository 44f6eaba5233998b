Imports System.IO
Imports DorteVia

''' <summary>
''' Internet sales (frmInternet): the shows of every project, their performances ticked for sale, the data
''' file for the web site and the master switch; and its sales logs (frmLogReview). The project Spring holds
''' Hamlet (one past and two coming performances) and Lear (one coming); Old_ARC, an archive, is left out.
''' </summary>
Public Class InternetTests
    Implements IClassFixture(Of DorteViaData)

    ' Shown once (splash, grace key): MDI children load only in a shown main window.
    Private Shared window As frmMain
    Private ReadOnly data As DorteViaData
    ''' <summary>
    ''' Folder that the send button writes its data files into; the log review reads its "Internet
    ''' Sales Logs" subfolder.
    ''' </summary>
    Private ReadOnly cgiData As String

    ''' <summary>
    ''' Runs before each test. The main window is built once for the class, and Spring is built only
    ''' while its file is missing, so later tests reuse the same project, along with whatever
    ''' earlier tests saved in it.
    ''' </summary>
    Public Sub New(ByVal data As DorteViaData)
        Me.data = data
        cgiData = Path.Combine(data.Folder, "InternetSales", "cgi-data")
        If window Is Nothing Then
            window = New frmMain()
            Dialogs.Run(Sub() window.Show())
        End If
        ' Each test class keeps its own main window and points this shared field at it, so it is
        ' set again on every construction.
        frmMain.Form = window
        Dim spring = Path.Combine(data.Folder, "Projects", "Spring.mdb")
        If File.Exists(spring) Then Exit Sub
        ' The empty project template becomes Spring. Each show then gets its own performance table
        ' copied from MT_Show and a theShows row whose name has the "_1" suffix.
        File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), spring)
        For Each show In {"Hamlet", "Lear"}
            theDBClass.copyTableAndDataToNew("Projects\Spring.mdb", "MT_Show", driveMap & "\Projects\Spring.mdb", show)
            theDBClass.doExecute("Projects\Spring.mdb", "INSERT INTO theShows (theShows) VALUES ('" & show & "_1')")
        Next
        ' Hamlet's PerfIDs follow this insertion order (1, 2, 3), which the PERF_ID lines of the
        ' sent file depend on; the first date is already past.
        theDBClass.doExecute("Projects\Spring.mdb", "INSERT INTO Hamlet (Performances) VALUES (#1/5/2020 8:00:00 PM#), (#3/5/2027 8:00:00 PM#), (#3/6/2027 2:00:00 PM#)")
        theDBClass.doExecute("Projects\Spring.mdb", "INSERT INTO Lear (Performances) VALUES (#4/9/2027 7:30:00 PM#)")
        ' Old_ARC copies Spring's shows exactly, yet the list test expects only the two "[Spring]"
        ' entries.
        File.Copy(spring, Path.Combine(data.Folder, "Projects", "Old_ARC.mdb"))
    End Sub

    ''' <summary>
    ''' Showing the form as a child of the shown main window is what runs its load and fills the
    ''' show and performance lists.
    ''' </summary>
    Private Function OpenSales() As frmInternet
        Dim sales As New frmInternet With {.MdiParent = window}
        sales.Show()
        Return sales
    End Function

    <Fact>
    Public Sub PerformancesTickedForSaleAreSavedAndSentToTheWebSite()
        Dim sales = OpenSales()
        ' Each list item carries more fields after a "|"; only the text before it is compared.
        Assert.Equal({"Hamlet - [Spring]", "Lear - [Spring]"}, sales.ShowList.Items.Cast(Of String).Select(Function(s) s.Split("|"c)(0).Trim()))
        Assert.Equal({"Sun Jan 05, 2020  08:00 PM", "Fri Mar 05, 2027  08:00 PM", "Sat Mar 06, 2027  02:00 PM"}, sales.PerfList.Items.Cast(Of String).Select(Function(p) p.Split("|"c)(0).Trim()))
        For Each performance In {0, 1, 2}
            ' Unticks index 0, the past performance, and ticks indexes 1 and 2, the coming ones.
            sales.PerfList.SetItemChecked(performance, performance > 0)
        Next
        Assert.Equal(("OK", "Changes Saved !"), Dialogs.Run(Sub() sales.Savebutn.PerformClick()).Single())
        Dim ticked = theDBClass.getGlbDataset("Projects\Spring.mdb", "SELECT InternetSale FROM Hamlet ORDER BY PerfID").Tables(0).Rows
        ' Read in PerfID order, the saved InternetSale flags must match the ticks exactly: False,
        ' True, True.
        Assert.Equal({False, True, True}, ticked.Cast(Of DataRow).Select(Function(r) CBool(r(0))))

        Assert.Equal(("ZALVINIA Internet Sales", "ZALVINIA Internet Data Files have been Updated!"), Dialogs.Run(Sub() sales.SendButn.PerformClick()).Single())
        ' Only ticked performances are written: Hamlet with PERF_COUNT 2 and PerfIDs 2 and 3,
        ' while Lear, with nothing ticked, is absent. Backslashes in the project path come out
        ' doubled.
        Assert.Equal({"PROJ_NAME:" & (data.Folder & "\Projects\Spring.mdb").Replace("\", "\\"), "SHOW_NAME:Hamlet", "SHOW_ID:1", "PERF_COUNT:2",
                      "PERF_DT:3/5/2027 8:00:00 PM", "PERF_ID:2", "PERF_DT:3/6/2027 2:00:00 PM", "PERF_ID:3"}, File.ReadAllLines(Path.Combine(cgiData, "ShowsAndPerfs.txt")))
        ' With one show on sale the send writes a single file, with no numbered second file.
        Assert.False(File.Exists(Path.Combine(cgiData, "ShowsAndPerfs1.txt")))
    End Sub

    <Fact>
    Public Sub TheMasterSwitchAsksThenRunsItsBatchFileToPutTheDisabledOrEnabledPageInPlace()
        Dim web = ZALVINIAInternetSalesPATH, page = Path.Combine(web, "ZALVINIA_sales_1.aspx")
        For Each state In {"_dwn", "_up"}
            ' Each variant page holds its own suffix as text, so whichever variant was copied can
            ' be read back from the live page.
            File.WriteAllText(Path.Combine(web, "ZALVINIA_sales_1" & state & ".aspx"), state)
            File.WriteAllText(Path.Combine(web, "ZALVINIA_sales_1" & state & ".aspx.resx"), state & " resx")
        Next
        File.WriteAllText(page, "on sale")
        Dim batches = {"TSSsalesDWN.bat", "TSSsalesUP.bat"}.Select(Function(b) Path.Combine(Application.StartupPath, b)).ToArray()
        ' The batch files are deleted first so that the "No" answer can be checked by their
        ' absence.
        Array.ForEach(batches, AddressOf File.Delete)
        Try
            Dim sales = OpenSales()
            Assert.Equal(("Are You Sure", "You are about to DISABLE ALL INTERNET SALES"), Dialogs.Run(Sub() sales.CheckBox1.Checked = False, "No").Single())
            Assert.True(sales.CheckBox1.Checked)
            Assert.False(File.Exists(batches(0)))
            ' Answering "Yes" writes TSSsalesDWN.bat, which copies the "_dwn" page and its .resx
            ' over the live pair. The checks below read back the result of that copy.
            Dialogs.Run(Sub() sales.CheckBox1.Checked = False, "Yes")
            Assert.Equal({"copy """ & web & "\ZALVINIA_sales_1_dwn.aspx"" """ & web & "\ZALVINIA_sales_1.aspx""", "copy """ & web & "\ZALVINIA_sales_1_dwn.aspx.resx"" """ & web & "\ZALVINIA_sales_1.aspx.resx""",
                          "Rem", "Rem", "pause"}, File.ReadAllLines(batches(0)))
            Assert.Equal({"_dwn", "_dwn resx", "Internet Sales are DISABLED", "Red"}, {File.ReadAllText(page), File.ReadAllText(page & ".resx"), sales.CheckBox1.Text, sales.Panel2.BackColor.Name})
            ' Turning the switch back on goes through the same prompt and copies the "_up" pair in
            ' the same way.
            Dialogs.Run(Sub() sales.CheckBox1.Checked = True, "Yes")
            Assert.Equal({"_up", "_up resx", "Internet Sales are ENABLED", "Lime"}, {File.ReadAllText(page), File.ReadAllText(page & ".resx"), sales.CheckBox1.Text, sales.Panel2.BackColor.Name})
        Finally
            ' The batch files live in the program folder, so they are removed whether or not the
            ' asserts pass.
            Array.ForEach(batches, AddressOf File.Delete)
        End Try
    End Sub

    <Fact>
    Public Sub TheLogReviewListsTheSalesLogsAndShowsOneLineByLine()
        Dim logs = Path.Combine(cgiData, "Internet Sales Logs")
        ' Only the .txt file is expected in the review list; notes.log is not.
        File.WriteAllLines(Path.Combine(logs, "2027-03-05.txt"), {"Sale 1001 Hamlet A1 $120", "Sale 1002 Hamlet A2 $95.50"})
        File.WriteAllText(Path.Combine(logs, "notes.log"), "not a sales log")
        Dim review As New frmLogReview With {.MdiParent = window}
        review.Show()
        ' Items may hold a full path with either separator, so backslashes are swapped before
        ' taking the file name.
        Assert.Equal({"2027-03-05.txt"}, review.logList.Items.Cast(Of String).Select(Function(f) Path.GetFileName(f.Replace("\", "/"))))
        ' Selecting a log loads its lines into ListBox1, one item per line, in file order.
        review.logList.SelectedIndex = 0
        Assert.Equal({"Sale 1001 Hamlet A1 $120", "Sale 1002 Hamlet A2 $95.50"}, review.ListBox1.Items.Cast(Of String))
        review.Button1.PerformClick()
        Assert.True(review.IsDisposed)
    End Sub

    <Fact>
    Public Sub WithoutTheWebSiteFolderTheInternetFormsSayTheSettingIsRequired()
        Dim web = ZALVINIAInternetSalesPATH
        ' The web-site path is a shared setting, so it is emptied only for this test and restored
        ' in Finally.
        ZALVINIAInternetSalesPATH = ""
        Try
            Dim sales As New frmInternet With {.MdiParent = window}
            Assert.StartsWith("The 'ZALVINIAInternetSalesCGI_DATA' or 'ZALVINIAInternetSales' values", Dialogs.Run(Sub() sales.Show()).Single().Text)
            ' Without the setting, both the send button and the master switch stay disabled.
            Assert.False(sales.SendButn.Enabled OrElse sales.CheckBox1.Enabled)
            Dim review As New frmLogReview With {.MdiParent = window}
            Assert.StartsWith("The 'ZALVINIAInternetSales' value", Dialogs.Run(Sub() review.Show()).Single().Text)
        Finally
            ZALVINIAInternetSalesPATH = web
        End Try
    End Sub
End Class
