' Serves as the main MDI window of the administration program. On load it publishes itself through
' the shared Form field, sets its size, marks no project as open, runs Init and shows the splash
' dialog, then disables the premium menus when TSSFREE is zero. Menu handlers open working screens
' either as modal dialogs or as MDI children of this window. Shared values set here (thisProject,
' cameFromMenu, PKG_or_NO, whichKindofPlan) tell the opened forms which mode to start in, so
' handlers assign them before calling Show. Closing the window or choosing Exit runs sayGoodbye,
' which clears the shared reference and closes the four databases.
Imports System.Data.OleDb


Public Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared reference to the running main window, assigned in Load and set back to Nothing in
    ''' sayGoodbye, so other code can reach this instance without being handed it.
    ''' </summary>
    Public Shared Form As frmMain

    Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form = Me
        ' Starting size of 1024 by 753 pixels is applied on every load.
        Me.Size = New Size(1024, 753)
        ' "NO OPEN PROJECT" is the sentinel that mnuOpenProject_Click compares against to decide
        ' whether project menus stay enabled, so both literals must match exactly.
        thisProject = "NO OPEN PROJECT"

        ' Init runs before the splash appears, and because the splash is shown modally,
        ' validOperations and the TSSFREE check run only after it is dismissed.
        Init()

        Dim temp As New FrmSplash()
        temp.ShowDialog()

        validOperations()
        ' When TSSFREE is 0 these eight menu items are switched off, and no handler in this window
        ' switches them on again.
        If TSSFREE = 0 Then
            mnuServiceCharge.Enabled = False
            mnuTheMatrix.Enabled = False
            mnuCoupons.Enabled = False
            mnuVerisign.Enabled = False
            mnuCreateSubscr.Enabled = False
            mnuAssignPrMPkg.Enabled = False
            mnuPrModelsPKG.Enabled = False
            mnuInt1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' One menu item serves as both login and logout, chosen only by its caption: "LogOut!" means a
    ''' session is active and is ended here. The login path only shows frmLoginAdmin modally and
    ''' changes no caption or menu state in this handler.
    ''' </summary>
    Private Sub mnuLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogin.Click
        Dim rsCount As Integer
        If mnuLogin.Text = "LogOut!" Then
            mnuLogin.Text = "Login..."
            mnuNewProject.Enabled = False
            mnuOpenProject.Enabled = False
            mnuPlan.Enabled = False
            mnuperProject.Enabled = False
            mnuDB.Enabled = False
            mnuTicketEditor.Enabled = False
            mnuInt1.Enabled = False

            ' Counting down keeps the index in range while children close, because each read of
            ' MdiChildren returns the current set. With three children, closing index 2 leaves
            ' two, and index 1 is still valid.
            For rsCount = MdiChildren.Length - 1 To 0 Step -1
                MdiChildren(rsCount).Close()
            Next

        Else
            Dim nextform As New frmLoginAdmin()
            nextform.ShowDialog()

        End If


    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Both Closing and the Exit menu route through sayGoodbye, so shutdown steps belong there.
        sayGoodbye()

    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim nextform As New FrmSplash()
        nextform.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        sayGoodbye()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Form is cleared before the goodbye box appears. Each database close has its own Try with an
    ''' empty Catch, so a failure on one close does not stop the later ones from being attempted.
    ''' </summary>
    Private Sub sayGoodbye()
        Form = Nothing
        MessageBox.Show("Goodbye!", "ZALVINIA is closing!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Try
            theDBClass.CloseCustomerDB()
        Catch ex As Exception
        End Try
        Try
            theDBClass.CloseProjectDB()
        Catch ex As Exception
        End Try
        Try
            theDBClass.CloseGlbDB()
        Catch ex As Exception
        End Try
        Try
            theDBClass.CloseTransDB()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub mnuAdminGuidePDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdminGuidePDF.Click

        ' Help documents are located under the driveMap root folder, in its Documents subfolder.
        StartDoc(driveMap & "\Documents\ZALVINIA_Admin.pdf")

    End Sub

    Private Sub mnuGuideMSword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        StartDoc(driveMap & "\Documents\ZALVINIA_Admin.doc")

    End Sub


    ''' <summary>
    ''' Creates a project in this order: confirm, ask for a name, copy the template database into
    ''' Projects under that name, drop SEAT_PLAN from the copy, enable project menus and connect.
    ''' </summary>
    Private Sub mnuNewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewProject.Click
        Dim temp As MsgBoxResult

        temp = MsgBox("Be aware that this new project WILL NOT have access to *any* new SEAT PLANs created in the future. Be sure you have created any and all seat-plans you will require to be available to the shows you will add to this new project..." & vbCrLf & vbCrLf & "Click 'OK' to continue creating a new project, 'CANCEL' otherwise", MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical, "Important !")

        ' Cancel leaves before any file or state is touched.
        If temp = vbCancel Then
            Exit Sub
        End If


        Dim pjName As String
        Dim result As String = ""


        ' Repeats until a name passes both checks. The "_ARC" test uses the upper-cased copy, so
        ' "Summer_arc" and "SUMMER_ARC" are both refused, while NoneOfTheseChars screens the
        ' remaining characters.
        Do
            pjName = InputBox("Enter a Project Name (such as 'SummerStage 2003')", "New Project")
            result = pjName.ToUpper()
            If result.IndexOf("_ARC") <> -1 Then
                MsgBox("You may not use the string '_arc' in the project name", MsgBoxStyle.Information, "Sorry")
            Else
                If NoneOfTheseChars(pjName) Then Exit Do
                MsgBox("Please do not use any of these {double-quote}, {single-quote}, ?, %, /, \,{semi-colon},{period},|,!,{comma} in the Project name", MsgBoxStyle.Information, "Sorry")
            End If
        Loop

        If pjName = "" Then Exit Sub

        ' thisProject takes the new name before the copy and the DROP run, so it already names the
        ' project if either of those steps fails.
        thisProject = pjName

        'now do the copy of the MT_Project.mdb and rename it as pjName.mdb...
        pjName = pjName + ".mdb"
        ' Example: "SummerStage 2003" becomes Projects\SummerStage 2003.mdb. File.Copy with no
        ' overwrite argument throws if that file already exists, and nothing in this handler
        ' catches it.
        System.IO.File.Copy(driveMap & "\MT_DBases\MT_Project.mdb", driveMap & "\Projects\" & pjName)

        ' doExecute is given a path relative to driveMap and returns False on failure, with the
        ' reason read from DBErrorString. On failure the copied file is left in Projects.
        If Not theDBClass.doExecute("Projects\" & pjName, "DROP TABLE SEAT_PLAN;") Then
            MsgBox("There was an error creating the new project: " & theDBClass.DBErrorString, MsgBoxStyle.Critical, "New Project Failed!")
            Exit Sub
        End If

        mnuperProject.Enabled = True
        mnuOpenProject.Enabled = True
        mnuPlan.Enabled = True
        mnuDBase.Enabled = True
        ' The connection is opened only after the menus are enabled and the DROP has succeeded.
        theDBClass.ProjectDBConnect(pjName)
        MsgBox("You may now proceed to the 'By Project' area and add Shows and Performances...", MsgBoxStyle.Information, "A New Project Created!")

    End Sub

    Private Sub mnuOpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenProject.Click

        ' The picker runs modally, so the menu checks below see whatever thisProject it left
        ' behind.
        Dim nextform As New frmPickProject()
        nextform.ShowDialog()


        ' Menus are enabled first, then disabled again if the picker left the sentinel, meaning no
        ' project was chosen.
        mnuperProject.Enabled = True
        mnuDBase.Enabled = True
        If thisProject = "NO OPEN PROJECT" Then
            mnuperProject.Enabled = False
            mnuDBase.Enabled = False
        End If

    End Sub

    Private Sub mnuRenew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRenew.Click

        Dim nextform As New frmRenewal()
        nextform.ShowDialog()

    End Sub

    Private Sub mnuServiceCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServiceCharge.Click

        Dim nextform As New frmServiceChg()
        nextform.ShowDialog()

    End Sub

    Private Sub mnuUP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUP.Click

        Dim nextform As New frmUPL()
        nextform.ShowDialog()

    End Sub

    Private Sub mnuVerisign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVerisign.Click

        Dim nextForm As New frmVerisign()
        nextForm.ShowDialog()

    End Sub

    ''' <summary>
    ''' Open-or-focus pattern, shared by the Sections, CSA, Ticket Editor, Groups and Internet
    ''' handlers. BringToFront throws when the form's shared Form field holds no instance, and the
    ''' Catch then creates a new child of this window.
    ''' </summary>
    Private Sub mnuSection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSection.Click

        Try
            frmSections.Form.BringToFront()
        Catch
            Dim nextform As New frmSections()
            nextform.MdiParent = Me
            nextform.Show()
        End Try

    End Sub

    Private Sub mnuCSA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCSA.Click

        Try
            frmCSA.Form.BringToFront()
        Catch
            Dim nextform As New frmCSA()
            nextform.MdiParent = Me
            nextform.Show()

        End Try
    End Sub


    Private Sub mnuTicketEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTicketEditor.Click

        Try
            frmTicketEditor.Form.BringToFront()
        Catch
            Dim nextform As New frmTicketEditor()
            nextform.MdiParent = Me
            nextform.Show()

        End Try

    End Sub

    Private Sub mnuARMGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuARMGroups.Click

        Try
            frmMakeGroups.form.BringToFront()
        Catch
            Dim nextform As New frmMakeGroups()
            nextform.MdiParent = Me
            nextform.Show()
        End Try
    End Sub


    Private Sub mnuClearTH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearTH.Click
        Dim temp As MsgBoxResult

        ' Confirms before any seats are changed; answering No exits without opening
        ' frmRemoveHolds.
        temp = MsgBox("This will return any seats in the charts in this project from TEMP HOLD to AVAILABLE", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Continue?")

        If temp = vbNo Then
            Exit Sub
        End If

        Dim form1 As New frmRemoveHolds()
        ' MenuItem1 is disabled before the dialog opens, and this handler does not enable it
        ' again.
        MenuItem1.Enabled = False
        form1.ShowDialog()

    End Sub

    Private Sub mnuCoupons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCoupons.Click


        ' frmCoupons is shown modally, so this handler waits until it closes.
        Dim form1 As New frmCoupons()
        MenuItem1.Enabled = False
        form1.ShowDialog()

    End Sub

    Private Sub mnuArchive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArchive.Click
        Dim form1 As New frmArchive()    ' form1 = Create a new vers of the form 
        MenuItem1.Enabled = False      ' disable the File menu
        form1.ShowDialog()

    End Sub


    Private Sub mnuIntSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIntSales.Click

        Try
            frmInternet.Form.BringToFront()
        Catch
            Dim nextform As New frmInternet()
            nextform.MdiParent = Me
            nextform.Show()
        End Try

    End Sub



    ''' <summary>
    ''' mnuPlan is disabled whether the form already exists or not. Remove-or-modify settings are
    ''' applied only to a newly created frmShows; an open one is brought forward in whatever mode it
    ''' already has.
    ''' </summary>
    Private Sub mnuShows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShows.Click
        mnuPlan.Enabled = False

        Try
            ' bring the existing form to the front (if they want to see it)
            frmShows.form.BringToFront()

        Catch
            ' the form is not open, so open it and set it up to start off with what the menu item says
            Dim nextform As New frmShows()
            nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
            nextform.NewShowFrame.Visible = False
            nextform.AddFrame.Visible = False
            nextform.frmHeadLbl.Text = "Remove or Modify a Show"
            nextform.SeatPlanList.Enabled = False
            nextform.Frame2.Visible = True
            nextform.AddNewShowtextBox.Visible = False

            nextform.Show()  ' show the form
        End Try

    End Sub

    ''' <summary>
    ''' Opens frmShows in add mode, the mirror image of mnuShows_Click. It shows the new-show
    ''' frames, hides the list and the proof button, disables Remove and Update, and blanks the text
    ''' fields.
    ''' </summary>
    Private Sub mnuCreateNewShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateNewShow.Click
        mnuPlan.Enabled = False

        Try
            ' bring the existing form to the front (if they want to see it)
            frmShows.form.BringToFront()
        Catch
            ' the form is not open, so open it and set it up to start off with what the menu item says
            Dim nextform As New frmShows()
            nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
            nextform.NewShowFrame.Visible = True
            nextform.AddFrame.Visible = True
            nextform.frmHeadLbl.Text = "Add a New Show"
            nextform.SeatPlanList.Enabled = True
            nextform.Frame2.Visible = False
            nextform.ShowList.Visible = False
            nextform.AddNewShowtextBox.Visible = True
            nextform.proofButn.Visible = False
            nextform.TicketNameText.Text = ""
            nextform.RemoveShowButn.Enabled = False
            nextform.UpdateShowButn.Enabled = False
            nextform.SSTF1.Text = ""
            nextform.SSTF2.Text = ""
            nextform.SSTF3.Text = ""
            nextform.SSTF4.Text = ""
            nextform.GoOnSaleText.Text = ""
            nextform.Show()    ' show the form
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the Catch-to-create pattern, a new frmPriceModels is built before the Try and shown
    ''' whatever happens, so a new child opens even when one is already open.
    ''' </summary>
    Private Sub mnuPModles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPModles.Click
        Dim nextform As New frmPriceModels()

        Try
            ' bring the existing form to the front (if they want to see it)
            frmPriceModels.form.BringToFront()

        Catch

        End Try
        nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
        ' cameFromMenu True with PKG_or_NO False selects the non-package price-model mode for the
        ' form being shown.
        cameFromMenu = True
        PKG_or_NO = False
        nextform.Show()
    End Sub

    Private Sub mnuAssignPrModels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssignPrModels.Click
        Dim nextform As New frmAssignPR()

        ' Same construct-then-show order as mnuPModles_Click, here with frmAssignPR in non-package
        ' mode.
        Try
            ' bring the existing form to the front (if they want to see it)
            frmAssignPR.form.BringToFront()

        Catch

        End Try

        nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
        cameFromMenu = True
        PKG_or_NO = False
        nextform.Show()
    End Sub


    '************************** Seat Plan(s) Menu Selections ***************************
    Private Sub mnuEditPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPlan.Click
        mnuPlan.Enabled = False
        Dim nextform As New frmMakeSC()
        Try
            frmMakeSC.form.BringToFront()
        Catch
        End Try
        nextform.MdiParent = Me
        ' whichKindofPlan is 1 for editing and 0 for creating a plan. It is assigned before Show,
        ' while the caption is set after Show.
        whichKindofPlan = 1
        nextform.Show()
        nextform.frmLabel.Text = "Edit a Seating Plan"
    End Sub
    Private Sub mnuNewPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewPlan.Click
        mnuPlan.Enabled = False
        Dim nextform As New frmMakeSC()

        Try
            frmMakeSC.form.BringToFront()
        Catch

        End Try
        nextform.MdiParent = Me
        whichKindofPlan = 0
        nextform.Show()
        nextform.frmLabel.Text = "Create a Seating Plan"
    End Sub

    '******************** PACKAGES Menu Selections ****************************
    Private Sub mnuCreateSubscr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreateSubscr.Click
        Dim nextform As New frmMakePKG()

        ' Any open frmMakePKG is only brought forward; a new one is still shown.
        Try
            frmMakePKG.form.BringToFront()
        Catch

        End Try
        nextform.MdiParent = Me
        nextform.Show()

    End Sub


    Private Sub mnuPrModelsPKG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrModelsPKG.Click
        Dim nextform As New frmPriceModels()

        Try
            ' bring the existing form to the front (if they want to see it)
            frmPriceModels.form.BringToFront()

        Catch

        End Try

        nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
        ' Selects package mode. cameFromMenu is not assigned here, so it keeps whatever value it
        ' last held.
        PKG_or_NO = True
        nextform.Show()

    End Sub

    Private Sub mnuAssignPrMPkg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssignPrMPkg.Click
        Dim nextform As New frmAssignPR()

        Try
            ' bring the existing form to the front (if they want to see it)
            frmAssignPR.form.BringToFront()

        Catch

        End Try

        nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
        ' Package-mode counterpart of mnuAssignPrModels_Click, setting both shared flags before
        ' Show.
        cameFromMenu = True
        PKG_or_NO = True
        nextform.Show()

    End Sub

    Private Sub mnuTheMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTheMatrix.Click
        ' Same construct-then-show order, opening frmMediaSource as a child.
        Dim nextform As New frmMediaSource()
        Try
            ' bring the existing form to the front (if they want to see it)
            frmMediaSource.Form.BringToFront()

        Catch

        End Try
        nextform.MdiParent = Me
        nextform.Show()

    End Sub

    Private Sub mnuPrintFromPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintFromPlan.Click
        ' Same construct-then-show order, opening frmPrintHouse as a child.
        Dim nextform As New frmPrintHouse()
        Try
            ' bring the existing form to the front (if they want to see it)
            frmPrintHouse.form.BringToFront()

        Catch

        End Try
        nextform.MdiParent = Me
        nextform.Show()
    End Sub

    Private Sub mnuFindDupes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFindDupes.Click
        ' frmCustomerInfoA is shown without MdiParent and without waiting, so it is a separate
        ' top-level window while MenuItem1 stays disabled.
        Dim form1 As New frmCustomerInfoA()
        MenuItem1.Enabled = False
        form1.Show()


    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Same construct-then-show order, opening frmReportAdmin as a child.
        Dim nextform As New frmReportAdmin()
        Try
            ' bring the existing form to the front (if they want to see it)
            frmReportAdmin.form.BringToFront()

        Catch

        End Try

        nextform.MdiParent = Me  ' makes it so bec. frm 1 is the main window
        nextform.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' No check for an existing instance, so each click opens another frmPKGTextFile child.
        Dim nextform As New frmPKGTextFile()

        nextform.MdiParent = Me
        nextform.Show()

    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        Dim nextform As New frmShowNameChange()
        ' Modal, so the main window is blocked until frmShowNameChange closes.
        nextform.ShowDialog()

    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click

        ' Opens frmLogReview as a child without looking for an open one.
        Dim nextform As New frmLogReview()
        nextform.MdiParent = Me
        nextform.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        ' frmValidateCust runs modally.
        Dim myForm As New frmValidateCust()
        myForm.ShowDialog()

    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        ' The path contains spaces and is built on the same driveMap root as the other help
        ' documents.
        StartDoc(driveMap & "\Documents\What Do I Do Now.pdf")

    End Sub

End Class
