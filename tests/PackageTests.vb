Imports System.IO
Imports System.Reflection
Imports DorteVia

''' <summary>
''' Packages (frmMakePKG), their price models and seats (frmPriceModels, frmAssignPR with PKG_or_NO) and the
''' packages text file (frmPKGTextFile), each test in a new project: Hamlet and Lear play on the seat plan
''' Hall, Tosca on Opera; each plays twice, 42 hours apart (PerfIDs 1 and 2), each show a month after the one before.
''' </summary>
Public Class PackageTests
    Implements IClassFixture(Of DorteViaData)

    ' Shown once (splash, grace key): MDI children load only in a shown main window.
    Private Shared window As frmMain
    ''' <summary>
    ''' Shared across test instances, it gives each test a fresh project ("Season 1", "Season 2",
    ''' …), so no test sees another test's packages.
    ''' </summary>
    Private Shared projects As Integer
    Private ReadOnly data As DorteViaData

    ''' <summary>
    ''' Builds a new project for every test, reusing the one main window shown for the class.
    ''' </summary>
    Public Sub New(ByVal data As DorteViaData)
        Me.data = data
        If window Is Nothing Then
            window = New frmMain()
            Dialogs.Run(Sub() window.Show())
        End If
        frmMain.Form = window
        ' frmAssignPR loads its legend A1..A9.bmp from the program folder, here the test host's.
        For Each legend In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "A?.bmp")
            File.Copy(legend, Path.Combine(Application.StartupPath, Path.GetFileName(legend)), True)
        Next
        projects += 1
        thisProject = "Season " & projects
        Dim mdb = "Projects\" & thisProject & ".mdb"
        ' The copied template becomes the open project; doProjectExecute and Rows below work on
        ' it.
        File.Copy(Path.Combine(data.Folder, "MT_DBases", "MT_Project.mdb"), Path.Combine(data.Folder, "Projects", thisProject & ".mdb"))
        theDBClass.ProjectDBConnect(thisProject & ".mdb")
        For Each show In {"Hamlet", "Lear", "Tosca"}
            For Each template In {"MT_Show", "PriceModels", "PrModelCategoryNames"}
                ' Each show gets a performance table named after it, plus its own PriceModels_ and
                ' PrModelCategoryNames_ tables, copied from the templates.
                theDBClass.copyTableAndDataToNew(mdb, template, driveMap & "\" & mdb, If(template = "MT_Show", show, template & "_" & show))
            Next
            ' Shows start a month apart: Hamlet on Mar 5 2027 at 8 PM, Lear on Apr 5 and Tosca on
            ' May 5. Adding 42 hours puts each second performance two days later at 2 PM, for
            ' example Sun Mar 7.
            Dim first = #3/5/2027 8:00:00 PM#.AddMonths(Array.IndexOf({"Hamlet", "Lear", "Tosca"}, show))
            ' Tosca alone sits on Opera, which lets a test try to cross seat plans.
            theDBClass.doProjectExecute("INSERT INTO theShows (theShows, SeatPlanName) VALUES ('" & show & "_1', '" & If(show = "Tosca", "Opera", "Hall") & "')")
            theDBClass.doProjectExecute("INSERT INTO [" & show & "] (Performances) VALUES (#" & first & "#), (#" & first.AddHours(42) & "#)")
        Next
        ' Hall's package chart: two rows of two seats, each row after its counter; row 2 in section Balcony.
        theDBClass.copyTableAndDataToNew(mdb, "SC_PKG", driveMap & "\" & mdb, "SC_PKG_Hall")
        theDBClass.doProjectExecute("INSERT INTO TheaterSections (SectionDesc) VALUES ('Balcony')")
        ' Each row opens with a $COUNTER$ entry that the seat queries leave out. Row 1 (A1, A2) is
        ' in SectionID 0 and row 2 (B1, B2) in SectionID 1, and every seat starts on price model
        ' 1.
        theDBClass.doProjectExecute("INSERT INTO SC_PKG_Hall (Seats, KnownAs, PriceModel, SectionID) VALUES " &
            "('R001_002', '$COUNTER$', 0, 0), ('R001C037', 'A1', 1, 0), ('R001C038', 'A2', 1, 0), ('R002_002', '$COUNTER$', 0, 0), ('R002C037', 'B1', 1, 1), ('R002C038', 'B2', 1, 1)")
    End Sub

    ''' <summary>
    ''' Queries the open project and returns an empty array when nothing comes back, so the tests
    ''' can assert empty results directly.
    ''' </summary>
    Private Shared Function Rows(ByVal sql As String) As DataRow()
        Dim found = theDBClass.getDatasetSubset(1, sql, "")
        Return If(found Is Nothing, {}, found.Tables(0).Rows.Cast(Of DataRow).ToArray())
    End Function

    Private Shared Function Boxes(ByVal models As frmPriceModels, ByVal name As String) As TextBox()
        ' Reads a private TextBox array of frmPriceModels by reflection. The tests use index 1,
        ' which lands in the Category1 and AllocAmount1 columns.
        Return GetType(frmPriceModels).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(models)
    End Function

    Private Function OpenPackages() As frmMakePKG
        Dim packages As New frmMakePKG With {.MdiParent = window}
        packages.Show()
        Return packages
    End Function

    Private Shared Sub Pick(ByVal packages As frmMakePKG, ByVal show As String, ByVal performance As Integer)
        ' The trailing space keeps a show name from matching a longer name that starts with it; a
        ' performance of -1 clears the selection.
        packages.showList.SelectedIndex = packages.showList.FindString(show & " ")
        packages.PerfList.SelectedIndex = performance
    End Sub

    ''' <summary>A new package with Hamlet's first performance.</summary>
    Private Function CreatePackage(ByVal name As String) As frmMakePKG
        Dim packages = OpenPackages()
        packages.PKGList.Text = name
        Pick(packages, "Hamlet", 0)
        Assert.Equal("New Subscription Package Created", Dialogs.Run(Sub() packages.AddShowButn.PerformClick()).Single().Caption)
        Return packages
    End Function

    <Fact>
    Public Sub APackageIsCreatedWithAFirstPerformanceUnderANewName()
        Dim packages = OpenPackages()
        ' With no package named, Assign Prices asks for a name and Assign Price Models asks for a
        ' package.
        Dim said = Dialogs.Run(Sub() packages.AssignPricesButn.PerformClick())
        said.AddRange(Dialogs.Run(Sub() packages.AssignPrModelButn.PerformClick()))
        Pick(packages, "Hamlet", -1)
        Assert.Equal({"Fri Mar 05, 2027  08:00 PM", "Sun Mar 07, 2027  02:00 PM"}, packages.PerfList.Items.Cast(Of String).Select(Function(p) p.Split("|"c)(0).Trim()))
        ' Three passes. The first name has a forbidden semicolon, which is refused before the
        ' performance is checked. The second "Gold" has no performance selected. Index 0 is
        ' selected after that pass, so the third "Gold" creates the package.
        For Each name In {"Gold;Pass", "Gold", "Gold"}
            packages.PKGList.Text = name
            said.AddRange(Dialogs.Run(Sub() packages.AddShowButn.PerformClick()))
            packages.PerfList.SelectedIndex = If(name = "Gold", 0, -1)
        Next
        ' Names are compared without regard to case: "GOLD" hits the existing package and "hamlet"
        ' a show, so neither adds anything.
        For Each name In {"GOLD", "hamlet"}
            Pick(packages, "Lear", 1)
            packages.PKGList.Text = name
            said.AddRange(Dialogs.Run(Sub() packages.AddShowButn.PerformClick()))
        Next
        Assert.Equal({"You must NAME this package...", "Please select a Package...", "Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma}, ~ in the PACKAGE NAME",
                      "Please select a performance...", "A new package has been created and the Show/Performance has been added." & vbCrLf & vbCrLf & "You may now proceed to add additional performances.",
                      "A Package with that name already exists!", "A Package (or Show) with that name already exists!"}, said.Select(Function(s) s.Text))
        Assert.Equal({"Gold"}, packages.PKGList.Items.Cast(Of String))
        Assert.Equal({"1 Hamlet 1"}, Rows("SELECT * FROM Packages").Select(Function(r) r("PackageID") & " " & r("ShowName") & " " & r("PerfID")))
        ' Creating Gold made three tables: PSC_Gold, PrModelCategoryNames_Gold and
        ' PriceModels_Gold.
        Assert.Equal({"PSC_Gold", "PrModelCategoryNames_Gold", "PriceModels_Gold"}, Rows("SELECT name FROM sqlite_master WHERE name LIKE '%Gold' ORDER BY name").Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub PerformancesOnThePackagesSeatPlanAreAddedAndRemoved()
        Dim packages = CreatePackage("Gold")
        Dim said As New List(Of (Caption As String, Text As String))
        ' The first Lear joins Gold and the second is refused as a duplicate. Tosca is refused
        ' because its Opera plan differs from Hall, the plan of Gold's first show.
        For Each show In {"Lear", "Lear", "Tosca"}
            Pick(packages, show, 0)
            said.AddRange(Dialogs.Run(Sub() packages.AddToPKG.PerformClick()))
        Next
        Assert.Equal({"The Show/Performance has been added", "This performance (Mon Apr 05, 2027  08:00 PM) is already part of this package.",
                      "This show's SEAT PLAN does not match the first show added." & vbCrLf & vbCrLf & "You can not 'cross' seat plans!"}, said.Select(Function(s) s.Text))
        Assert.Equal({"Hamlet 1", "Lear 1"}, Rows("SELECT * FROM Packages").Select(Function(r) r("ShowName") & " " & r("PerfID")))
        ' Removing entry 0 (Hamlet) leaves Lear's first performance as the only row and the first
        ' item listed.
        packages.TheList.SelectedIndex = 0
        Assert.Equal("The Show/Performance has been removed", Dialogs.Run(Sub() packages.RemoveShowPerfButn.PerformClick()).Single().Text)
        Assert.Equal({"Lear 1"}, Rows("SELECT * FROM Packages").Select(Function(r) r("ShowName") & " " & r("PerfID")))
        Assert.StartsWith("Lear ~ Mon Apr 05, 2027  08:00 PM", packages.TheList.Items(0))
    End Sub

    <Fact>
    Public Sub RemovingAPackageDropsItsTablesAndLeavesTheOthers()
        Dim packages = CreatePackage("Gold")
        packages.PKGList.Text = "Silver"
        Pick(packages, "Lear", 0)
        Dialogs.Run(Sub() packages.AddShowButn.PerformClick())
        packages.PKGList.SelectedIndex = 0
        ' "No" leaves only the confirmation question; Skip(1) drops it and nothing else must
        ' follow.
        Assert.Empty(Dialogs.Run(Sub() packages.RemoveShowButn.PerformClick(), "No").Skip(1))
        ' Entry 0 is Gold, since Silver is the package expected to remain afterwards.
        Assert.Equal(("Subsription Package Removed", "The package has been removed"), Dialogs.Run(Sub() packages.RemoveShowButn.PerformClick(), "Yes").Last())
        Assert.Equal({"Silver"}, Rows("SELECT * FROM PackageNames").Select(Function(r) CStr(r("PackageName"))))
        Assert.Empty(Rows("SELECT name FROM sqlite_master WHERE name LIKE '%Gold'"))
        ' The package left in the list is the one the next performance joins.
        Pick(packages, "Hamlet", 1)
        Dialogs.Run(Sub() packages.AddToPKG.PerformClick())
        ' Silver kept PackageID 2, and Hamlet's second performance joins Silver, the package still
        ' selected.
        Assert.Equal({"2 Lear", "2 Hamlet"}, Rows("SELECT * FROM Packages").Select(Function(r) r("PackageID") & " " & r("ShowName")))
    End Sub

    <Fact>
    Public Sub PackagePriceModelsAreMadeAndAssignedToThePackagesSeats()
        Dim packages = CreatePackage("Gold")
        ' From the menu, before any package form has opened, the list is open to every package.
        frmMakePKG.form = Nothing
        ' Puts the price model form into package mode.
        PKG_or_NO = True
        Dim fromMenu As New frmPriceModels With {.MdiParent = window}
        fromMenu.Show()
        Assert.True(fromMenu.ShowNamesList.Enabled AndAlso fromMenu.ShowNamesList.Text = "Gold")
        fromMenu.ExitButn.PerformClick()
        ' With the package form restored, the price model window opened by its button takes the
        ' selected package, Silver.
        frmMakePKG.form = packages
        packages.PKGList.Text = "Silver"
        Pick(packages, "Lear", 0)
        Dialogs.Run(Sub() packages.AddShowButn.PerformClick())
        Dialogs.Run(Sub() packages.AssignPricesButn.PerformClick())
        Dim models = frmPriceModels.form
        Assert.Equal({"PACKAGES", "Silver"}, {models.formLbl.Text, models.ShowNamesList.Text})
        Boxes(models, "CatNameText")(1).Text = "Adult"
        ' Two models with category 1 named Adult, priced 120 and 80. The empty description gives
        ' the double space, and no allocation gives 0: "1  120 0".
        For Each price In {"120", "80"}
            Boxes(models, "CatText")(1).Text = price
            Assert.Empty(Dialogs.Run(Sub() models.AddButn.PerformClick()))
        Next
        Assert.Equal({"1  120 0", "2  80 0"}, Rows("SELECT * FROM [PriceModels_Silver]").Select(Function(r) r("ModelID") & " " & r("Description") & " " & r("Category1") & " " & r("AllocAmount1")))
        models.ExitButn.PerformClick()

        Dialogs.Run(Sub() packages.AssignPrModelButn.PerformClick())
        Dim seats = frmAssignPR.form
        Assert.Equal("PACKAGES", seats.formLbl.Text)
        Assert.StartsWith("Silver ", seats.ShowNamesList.Text)
        ' Models are listed by letter: #A is ModelID 1 and #B is ModelID 2.
        Assert.Equal({"#A  Adult: $120", "#B  Adult: $80"}, seats.PrModelList.Items.Cast(Of String).Select(Function(m) m.Trim()))
        ' The check below shows that highlighting list section 0 and assigning #B moves only B1
        ' and B2 to model 2.
        seats.SectionList.SelectedIndex = 0
        seats.HilightSectionButn.PerformClick()
        seats.PrModelList.SelectedIndex = 1
        seats.Button1.PerformClick()
        seats.TabControl1.SelectedIndex = 4
        Assert.Equal(("Price Models Have Been Assigned!", "This Seating Chart Has Been Updated!"), Dialogs.Run(Sub() seats.SaveWorkButn.PerformClick()).Single())
        ' PSC_Silver carries Hall's chart with the $COUNTER$ rows filtered out, so only the four
        ' seats are compared.
        Assert.Equal({"A1 1", "A2 1", "B1 2", "B2 2"}, Rows("SELECT * FROM [PSC_Silver] WHERE KnownAs <> '$COUNTER$'").Select(Function(r) r("KnownAs") & " " & r("PriceModel")))
    End Sub

    <Fact>
    Public Sub AShowInAPackageNeedsAnAllocationPerNamedCategory()
        ' Show mode from the menu. List index 0 is Hamlet, as the rows land in PriceModels_Hamlet.
        PKG_or_NO = False
        cameFromMenu = True
        Dim models As New frmPriceModels With {.MdiParent = window}
        models.Show()
        models.ShowNamesList.SelectedIndex = 0
        ' Ticking inPkg shows the allocation boxes that the check below needs.
        models.inPkg.Checked = True
        Assert.True(Boxes(models, "AllocAmountText")(1).Visible)
        models.PrMDescAddText.Text = "Front"
        Boxes(models, "CatNameText")(1).Text = "Adult"
        Boxes(models, "CatText")(1).Text = "40"
        ' A named category with a price but no allocation is refused, and nothing is saved.
        Assert.Equal("You have forgotten to enter an Allocation value for the Category: 'Adult'", Dialogs.Run(Sub() models.AddButn.PerformClick()).Single().Text)
        Boxes(models, "AllocAmountText")(1).Text = "35"
        Assert.Empty(Dialogs.Run(Sub() models.AddButn.PerformClick()))
        Assert.Equal("Front 40 35", Rows("SELECT * FROM [PriceModels_Hamlet]").Select(Function(r) r("Description") & " " & r("Category1") & " " & r("AllocAmount1")).Single())
        ' The in-package flag is stored with the category names.
        Assert.True(CBool(Rows("SELECT * FROM [PrModelCategoryNames_Hamlet]").Single()("IsInPkg")))
        models.PrMDescAddText.Text = "Rear"
        Boxes(models, "CatText")(1).Text = "30"
        Boxes(models, "AllocAmountText")(1).Text = "25"
        models.AddButn.PerformClick()
        models.ListBox1.SelectedIndex = 0
        ' With Front removed, Rear is the only model left and is renumbered to ModelID 1.
        models.RemoveButn.PerformClick()
        Assert.Equal("1 Rear 30 25", Rows("SELECT * FROM [PriceModels_Hamlet]").Select(Function(r) r("ModelID") & " " & r("Description") & " " & r("Category1") & " " & r("AllocAmount1")).Single())
    End Sub

    <Fact>
    Public Sub ThePackagesTextFileListsEachPackageAndIsSavedInTheCgiDataFolder()
        Dim packagesText = Path.Combine(data.Folder, "InternetSales", "cgi-data", "Packages.txt")
        Dim text As New frmPKGTextFile With {.MdiParent = window}
        ' With a project open and the data path set, the form opens without a message.
        Assert.Empty(Dialogs.Run(Sub() text.Show()))
        Assert.Equal(("Sorry", "There are no Packages defined yet!"), Dialogs.Run(Sub() text.createButn.PerformClick()).Single())
        Dim packages = CreatePackage("Gold")
        Pick(packages, "Lear", 1)
        Dialogs.Run(Sub() packages.AddToPKG.PerformClick())
        ' The package price comes from Category1 of model 1, so 150 shows as PKG_PRICE:150.
        theDBClass.doProjectExecute("INSERT INTO [PriceModels_Gold] (ModelID, Category1) VALUES (1, 150)")
        text.createButn.PerformClick()
        ' Lear's second performance is Apr 5 at 8 PM plus 42 hours, so Wednesday Apr 7 at 2 PM.
        ' Note that DESC_COUNT uses " = " where the other lines use ":".
        Dim made = {"PROJ_NAME:" & theDBClass.ProjectDBConn.DataSource, "PKG_NAME:Gold", "PKG_ID:1", "PKG_PRICE:150", "PKG_DESC_COUNT = 2",
                    "PKG_DESC_1:Hamlet - Friday, March 05 8:00PM", "PKG_DESC_2:Lear - Wednesday, April 07 2:00PM"}
        Assert.Equal(made, text.txtList.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
        text.OKButn.PerformClick()
        ' OK writes the lines joined by CRLF, with backslashes in the project path doubled.
        Assert.Equal(String.Join(vbCrLf, made).Replace("\", "\\"), File.ReadAllText(packagesText))

        ' With no server data path, OK offers to save the file locally.
        Dim cgiData = ZALVINIAInternetSalesCGI_DATAPATH
        ZALVINIAInternetSalesCGI_DATAPATH = ""
        Dim local As New frmPKGTextFile With {.MdiParent = window}
        Assert.StartsWith("The 'ZALVINIAInternetSalesCGI_DATA' value", Dialogs.Run(Sub() local.Show()).Single().Text)
        ' Declining the offer of a local file ends the save with no further message.
        Assert.Equal(("No Direct Connection to Server", "Create this file locally?"), Dialogs.Run(Sub() local.OKButn.PerformClick(), "No").Single())
        ZALVINIAInternetSalesCGI_DATAPATH = cgiData

        thisProject = "NO OPEN PROJECT"
        Dim again As New frmPKGTextFile With {.MdiParent = window}
        ' With no project, the form refuses to work and disables OK.
        Assert.Equal(("Sorry", "Please select a PROJECT..."), Dialogs.Run(Sub() again.Show()).Single())
        Assert.False(again.OKButn.Enabled)
    End Sub
End Class
