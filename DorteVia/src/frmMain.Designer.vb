Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
        If Not (components Is Nothing) Then
        components.Dispose()
        End If
    End If
    MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewProject As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenProject As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPlan As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSection As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditPlan As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewPlan As System.Windows.Forms.MenuItem
    Friend WithEvents mnuperProject As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateNewShow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuModify As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShows As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPModles As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAssignPrModels As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCreateSubscr As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrModelsPKG As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAssignPrMPkg As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDBase As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCoupons As System.Windows.Forms.MenuItem
    Friend WithEvents mnuServiceCharge As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClearTH As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTheMatrix As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCSA As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDB As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUP As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFindDupes As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuArchive As System.Windows.Forms.MenuItem
    Friend WithEvents mnuARMGroups As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuVerisign As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintFromPlan As System.Windows.Forms.MenuItem
    Friend WithEvents mnuTicketEditor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInt1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIntSales As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRenew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAdminGuidePDF As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLogin As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuLogin = New System.Windows.Forms.MenuItem
        Me.mnuNewProject = New System.Windows.Forms.MenuItem
        Me.mnuOpenProject = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuPlan = New System.Windows.Forms.MenuItem
        Me.mnuSection = New System.Windows.Forms.MenuItem
        Me.mnuEditPlan = New System.Windows.Forms.MenuItem
        Me.mnuNewPlan = New System.Windows.Forms.MenuItem
        Me.mnuperProject = New System.Windows.Forms.MenuItem
        Me.mnuCreateNewShow = New System.Windows.Forms.MenuItem
        Me.mnuModify = New System.Windows.Forms.MenuItem
        Me.mnuShows = New System.Windows.Forms.MenuItem
        Me.mnuPModles = New System.Windows.Forms.MenuItem
        Me.mnuAssignPrModels = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mnuCreateSubscr = New System.Windows.Forms.MenuItem
        Me.mnuPrModelsPKG = New System.Windows.Forms.MenuItem
        Me.mnuAssignPrMPkg = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.mnuDBase = New System.Windows.Forms.MenuItem
        Me.mnuCoupons = New System.Windows.Forms.MenuItem
        Me.mnuServiceCharge = New System.Windows.Forms.MenuItem
        Me.mnuClearTH = New System.Windows.Forms.MenuItem
        Me.mnuTheMatrix = New System.Windows.Forms.MenuItem
        Me.mnuCSA = New System.Windows.Forms.MenuItem
        Me.mnuDB = New System.Windows.Forms.MenuItem
        Me.mnuUP = New System.Windows.Forms.MenuItem
        Me.mnuFindDupes = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.mnuArchive = New System.Windows.Forms.MenuItem
        Me.mnuARMGroups = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.mnuVerisign = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.mnuPrintFromPlan = New System.Windows.Forms.MenuItem
        Me.mnuTicketEditor = New System.Windows.Forms.MenuItem
        Me.mnuInt1 = New System.Windows.Forms.MenuItem
        Me.mnuIntSales = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuRenew = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuAdminGuidePDF = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.mnuPlan, Me.mnuperProject, Me.mnuDB, Me.mnuTicketEditor, Me.mnuInt1, Me.mnuRenew, Me.mnuAbout, Me.mnuHelp})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLogin, Me.mnuNewProject, Me.mnuOpenProject, Me.MenuItem5, Me.mnuExit})
        Me.MenuItem1.Text = "File"
        '
        'mnuLogin
        '
        Me.mnuLogin.Index = 0
        Me.mnuLogin.Text = "Login..."
        '
        'mnuNewProject
        '
        Me.mnuNewProject.Enabled = False
        Me.mnuNewProject.Index = 1
        Me.mnuNewProject.Text = "New Project..."
        '
        'mnuOpenProject
        '
        Me.mnuOpenProject.Enabled = False
        Me.mnuOpenProject.Index = 2
        Me.mnuOpenProject.Text = "Open Project"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "Exit"
        '
        'mnuPlan
        '
        Me.mnuPlan.Enabled = False
        Me.mnuPlan.Index = 1
        Me.mnuPlan.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSection, Me.mnuEditPlan, Me.mnuNewPlan})
        Me.mnuPlan.Text = "Seat Plan"
        '
        'mnuSection
        '
        Me.mnuSection.Index = 0
        Me.mnuSection.Text = "Theater Sections"
        '
        'mnuEditPlan
        '
        Me.mnuEditPlan.Index = 1
        Me.mnuEditPlan.Text = "Edit a Plan"
        '
        'mnuNewPlan
        '
        Me.mnuNewPlan.Index = 2
        Me.mnuNewPlan.Text = "Create a New Plan"
        '
        'mnuperProject
        '
        Me.mnuperProject.Enabled = False
        Me.mnuperProject.Index = 2
        Me.mnuperProject.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCreateNewShow, Me.mnuModify, Me.mnuCreateSubscr, Me.mnuPrModelsPKG, Me.mnuAssignPrMPkg, Me.MenuItem20, Me.mnuDBase})
        Me.mnuperProject.Text = "By Project"
        '
        'mnuCreateNewShow
        '
        Me.mnuCreateNewShow.Index = 0
        Me.mnuCreateNewShow.Text = "Create a New Show"
        '
        'mnuModify
        '
        Me.mnuModify.Index = 1
        Me.mnuModify.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShows, Me.mnuPModles, Me.mnuAssignPrModels, Me.MenuItem4, Me.MenuItem6})
        Me.mnuModify.Text = "Modify"
        '
        'mnuShows
        '
        Me.mnuShows.Index = 0
        Me.mnuShows.Text = "Shows && Performances"
        '
        'mnuPModles
        '
        Me.mnuPModles.Index = 1
        Me.mnuPModles.Text = "Price Models - Regular"
        '
        'mnuAssignPrModels
        '
        Me.mnuAssignPrModels.Index = 2
        Me.mnuAssignPrModels.Text = "Assign Price Models to Seats - Regular"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 4
        Me.MenuItem6.Text = "Change a Show's Name"
        '
        'mnuCreateSubscr
        '
        Me.mnuCreateSubscr.Index = 2
        Me.mnuCreateSubscr.Text = "Create or Remove Packages"
        '
        'mnuPrModelsPKG
        '
        Me.mnuPrModelsPKG.Index = 3
        Me.mnuPrModelsPKG.Text = "Create Price Models - Pkg"
        '
        'mnuAssignPrMPkg
        '
        Me.mnuAssignPrMPkg.Index = 4
        Me.mnuAssignPrMPkg.Text = "Assign Price Models to Seats - Pkg"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = "-"
        '
        'mnuDBase
        '
        Me.mnuDBase.Index = 6
        Me.mnuDBase.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCoupons, Me.mnuServiceCharge, Me.mnuClearTH, Me.mnuTheMatrix, Me.mnuCSA})
        Me.mnuDBase.Text = "Database"
        '
        'mnuCoupons
        '
        Me.mnuCoupons.Index = 0
        Me.mnuCoupons.Text = "Discount Coupon Mgmt"
        '
        'mnuServiceCharge
        '
        Me.mnuServiceCharge.Index = 1
        Me.mnuServiceCharge.Text = "Credit Card and Service Charges"
        '
        'mnuClearTH
        '
        Me.mnuClearTH.Index = 2
        Me.mnuClearTH.Text = "Clear ALL TEMP HOLDS"
        '
        'mnuTheMatrix
        '
        Me.mnuTheMatrix.Index = 3
        Me.mnuTheMatrix.Text = "Media Source Matrix"
        '
        'mnuCSA
        '
        Me.mnuCSA.Index = 4
        Me.mnuCSA.Text = "Comp Seat Categories"
        '
        'mnuDB
        '
        Me.mnuDB.Enabled = False
        Me.mnuDB.Index = 3
        Me.mnuDB.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUP, Me.mnuFindDupes, Me.MenuItem8, Me.MenuItem30, Me.mnuArchive, Me.mnuARMGroups, Me.MenuItem2, Me.MenuItem34, Me.mnuVerisign, Me.MenuItem36, Me.mnuPrintFromPlan})
        Me.mnuDB.Text = "Database"
        '
        'mnuUP
        '
        Me.mnuUP.Index = 0
        Me.mnuUP.Text = "Users and Passwords"
        '
        'mnuFindDupes
        '
        Me.mnuFindDupes.Index = 1
        Me.mnuFindDupes.Text = "Remove Customer Duplicates"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "Validate Customer Database"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 3
        Me.MenuItem30.Text = "-"
        '
        'mnuArchive
        '
        Me.mnuArchive.Index = 4
        Me.mnuArchive.Text = "Archive Databases"
        '
        'mnuARMGroups
        '
        Me.mnuARMGroups.Index = 5
        Me.mnuARMGroups.Text = "Customer GROUPs"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "Transaction Log Reports"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 7
        Me.MenuItem34.Text = "-"
        '
        'mnuVerisign
        '
        Me.mnuVerisign.Index = 8
        Me.mnuVerisign.Text = "Credit Card Connection Info"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 9
        Me.MenuItem36.Text = "-"
        '
        'mnuPrintFromPlan
        '
        Me.mnuPrintFromPlan.Index = 10
        Me.mnuPrintFromPlan.Text = "Print Tickets From a Seating Plan"
        '
        'mnuTicketEditor
        '
        Me.mnuTicketEditor.Enabled = False
        Me.mnuTicketEditor.Index = 4
        Me.mnuTicketEditor.Text = "Ticket Editor"
        '
        'mnuInt1
        '
        Me.mnuInt1.Enabled = False
        Me.mnuInt1.Index = 5
        Me.mnuInt1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuIntSales, Me.MenuItem7, Me.MenuItem3})
        Me.mnuInt1.Text = "Internet"
        '
        'mnuIntSales
        '
        Me.mnuIntSales.Index = 0
        Me.mnuIntSales.Text = "Enable/Disable Internet Sales"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "Review Internet Sales Logs"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "Create PACKAGEs Text File"
        '
        'mnuRenew
        '
        Me.mnuRenew.Index = 6
        Me.mnuRenew.Text = "Renew "
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 7
        Me.mnuAbout.Text = "About"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 8
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9, Me.mnuAdminGuidePDF})
        Me.mnuHelp.Text = "Help"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "What Do I Do Now"
        '
        'mnuAdminGuidePDF
        '
        Me.mnuAdminGuidePDF.Index = 1
        Me.mnuAdminGuidePDF.Text = "Administrator's Guide (PDF)"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1028, 768)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Menu = Me.MainMenu1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZALVINIA Administrator - No Project"
        Me.ResumeLayout(False)

    End Sub

End Class
