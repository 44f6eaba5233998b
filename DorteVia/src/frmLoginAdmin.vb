''' <summary>
''' Signs a user in to the admin program and then sets up frmMain's menus for the session.
''' OKButn_Click accepts either a fixed emergency name and password or credentials checked by
''' theDBClass.decodePassword, and it turns away any LoginLevel other than 1. It records the sign-in
''' in the Transactions table and stores glbLoginName. It then enables menus based on TSSFREE, the
''' configured paths and any project files found. Pressing ENTER moves from the name box to the
''' password box, and from there it submits.
''' </summary>
Public Class frmLoginAdmin

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub nameBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles nameBox.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            'user typed ENTER
            PWordText.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub PWordText_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PWordText.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            'user typed ENTER
            e.Handled = True
            ' The KeyPress sender and args are passed on, but the click handler does not read
            ' them.
            OKButn_Click(sender, e)
        End If
    End Sub

    Private Sub OKButn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButn.Click
        ' ok ... do it
        Cursor = Cursors.WaitCursor
        ' Repainting now makes the wait cursor show before the database call blocks the form.
        Refresh()

        ' The name match ignores case because of UCase, but the password match is case-sensitive.
        ' This branch skips decodePassword, so LoginLevel keeps whatever value it already had.
        If UCase(nameBox.Text) = "MASTERUSER" And PWordText.Text = "MASTER_PASSWORD_PLACEHOLDER" Then
            'ok here is a master password to avoid getting
            ' locked out in an emergency
            glbLoginName = nameBox.Text
            ' The emergency sign-in is logged as an ADMIN one.
            theDBClass.doTransaction("INSERT INTO [Transactions] ([Timestamp],[TransType], [LoginLevel], [LoginName] ) VALUES (?, 'LogIn', 'ADMIN', ?);", Now(), glbLoginName)
        Else
            ' Not this death wish ...
            Dim groups() As String
            groups = Nothing
            If Not theDBClass.decodePassword(nameBox.Text, PWordText.Text, LoginLevel, groups) Then
                MsgBox("Sorry, Incorrect Username or Password...", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                Cursor = Cursors.Default
                Refresh()
                Exit Sub
            Else
                ' The cursor is restored before leaving because the form stays open for another
                ' try.
                If LoginLevel <> 1 Then
                    MsgBox("I'm sorry '" & UCase(nameBox.Text) & "' does not have the Administrator's rights required to operate the Admin Program.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Sorry")
                    Cursor = Cursors.Default
                    Refresh()
                    Exit Sub
                End If
            End If
            glbLoginName = nameBox.Text

            ' Log This Event ...
            Dim level As String
            level = ""
            ' Maps the level to the text stored in the log: 1 is ADMIN, 0 is USER, and anything
            ' else is RPT_ONLY.
            If LoginLevel = 1 Then
                level = "ADMIN"
            Else
                If LoginLevel = 0 Then
                    level = "USER"
                Else
                    level = "RPT_ONLY"
                    frmMain.Form.mnuPlan.Enabled = False
                    frmMain.Form.mnuperProject.Enabled = False
                    frmMain.Form.mnuDB.Enabled = False
                    frmMain.Form.mnuTicketEditor.Enabled = False
                    frmMain.Form.mnuInt1.Enabled = False
                End If
            End If
            ' The timestamp uses the invariant culture and is wrapped in # as a date literal.
            ' Quotes in the name are doubled, so a'b becomes a''b inside the SQL string.
            theDBClass.doTransaction("INSERT INTO [Transactions] ([Timestamp],[TransType], [LoginLevel], [LoginName] ) " & _
                "VALUES (#" & Now().ToString("MM/dd/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "#, 'LogIn', '" & level & "','" & Replace(glbLoginName, "'", "''") & "');")
        End If

        ' The Int1 menu ends up enabled only when both internet sales paths are set and that
        ' folder holds at least one .aspx file.
        If TSSFREE = True Then
            ' set MENU
            frmMain.Form.mnuInt1.Enabled = True
            If ZALVINIAInternetSalesCGI_DATAPATH = "" OrElse ZALVINIAInternetSalesPATH = "" Then
                frmMain.Form.mnuInt1.Enabled = False
            Else
                ' test the path for a ASPX file
                If ZALVINIAInternetSalesPATH <> "" Then
                    Try
                        Dim temppath() As String = System.IO.Directory.GetFiles(ZALVINIAInternetSalesPATH, "*.aspx")
                        ' they do not have a project setup ...
                        ' no project files, 
                        If UBound(temppath) = -1 Then
                            frmMain.Form.mnuInt1.Enabled = False
                        End If
                    Catch ex As Exception
                        MsgBox("The path to '" & "ZALVINIAInternetSales" & "' was not valid (You may correct this in the DorteVia.config file, or set it to be blank", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Sorrry")
                        ' Blanking the path makes later checks, such as frmLogReview's load, treat
                        ' it as unset.
                        ZALVINIAInternetSalesPATH = ""
                    End Try
                End If
            End If
        End If

        ' Try to Open a Project ...
        Dim projectfiles() As String
        Try
            ' Open Project is enabled only when driveMap\Projects\ holds at least one .mdb file. A
            ' missing folder only reports the error.
            projectfiles = System.IO.Directory.GetFiles(driveMap & "\Projects\", "*.mdb")
            If UBound(projectfiles) = -1 Then
                ' no project files, 
            Else
                frmMain.Form.mnuOpenProject.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("Get PROJECT Files Error: " & ex.Message)
        End Try

        frmMain.Form.mnuNewProject.Enabled = True
        frmMain.Form.mnuPlan.Enabled = True
        frmMain.Form.mnuDB.Enabled = True
        frmMain.Form.mnuTicketEditor.Enabled = True
        ' The same menu item now serves to log out.
        frmMain.Form.mnuLogin.Text = "LogOut!"
        Cursor = Cursors.Default
        Refresh()
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub CancelButn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButn.Click
        'abort
        glbLoginName = "" 'clear previous entries
        Me.Close()
        Me.Dispose()
    End Sub

End Class
