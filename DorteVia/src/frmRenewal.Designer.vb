<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRenewal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents RestoreButn As System.Windows.Forms.Button
    Friend WithEvents SaveButn As System.Windows.Forms.Button
    Friend WithEvents StatusText As System.Windows.Forms.TextBox
    Friend WithEvents ExpiresText As System.Windows.Forms.TextBox
    Friend WithEvents RenewText As System.Windows.Forms.TextBox
    Friend WithEvents AccessText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRenewal))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.ExitButn = New System.Windows.Forms.Button
        Me.RestoreButn = New System.Windows.Forms.Button
        Me.SaveButn = New System.Windows.Forms.Button
        Me.StatusText = New System.Windows.Forms.TextBox
        Me.ExpiresText = New System.Windows.Forms.TextBox
        Me.RenewText = New System.Windows.Forms.TextBox
        Me.AccessText = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(746, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Ticket Selling Software Renewal Key Information"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Location = New System.Drawing.Point(6, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(365, 269)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(387, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(161, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Your Current Key Status"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(387, 98)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Your Current Key Expires"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(377, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Your Renewal Key..."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(377, 226)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Your Access Code..."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(687, 288)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(83, 30)
        Me.ExitButn.TabIndex = 6
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'RestoreButn
        '
        Me.RestoreButn.BackColor = System.Drawing.SystemColors.Control
        Me.RestoreButn.Location = New System.Drawing.Point(563, 288)
        Me.RestoreButn.Name = "RestoreButn"
        Me.RestoreButn.Size = New System.Drawing.Size(83, 30)
        Me.RestoreButn.TabIndex = 7
        Me.RestoreButn.Text = "Restore"
        Me.RestoreButn.UseVisualStyleBackColor = False
        '
        'SaveButn
        '
        Me.SaveButn.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButn.Location = New System.Drawing.Point(437, 288)
        Me.SaveButn.Name = "SaveButn"
        Me.SaveButn.Size = New System.Drawing.Size(83, 30)
        Me.SaveButn.TabIndex = 8
        Me.SaveButn.Text = "Save and Exit"
        Me.SaveButn.UseVisualStyleBackColor = False
        '
        'StatusText
        '
        Me.StatusText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusText.Location = New System.Drawing.Point(554, 51)
        Me.StatusText.Name = "StatusText"
        Me.StatusText.Size = New System.Drawing.Size(245, 22)
        Me.StatusText.TabIndex = 9
        Me.StatusText.TabStop = False
        '
        'ExpiresText
        '
        Me.ExpiresText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiresText.Location = New System.Drawing.Point(554, 96)
        Me.ExpiresText.Name = "ExpiresText"
        Me.ExpiresText.Size = New System.Drawing.Size(245, 22)
        Me.ExpiresText.TabIndex = 10
        Me.ExpiresText.TabStop = False
        '
        'RenewText
        '
        Me.RenewText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RenewText.Location = New System.Drawing.Point(376, 188)
        Me.RenewText.Name = "RenewText"
        Me.RenewText.Size = New System.Drawing.Size(423, 22)
        Me.RenewText.TabIndex = 0
        '
        'AccessText
        '
        Me.AccessText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AccessText.Location = New System.Drawing.Point(376, 245)
        Me.AccessText.Name = "AccessText"
        Me.AccessText.Size = New System.Drawing.Size(423, 22)
        Me.AccessText.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(431, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(356, 28)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "When updating the key or access code, it is strongly suggested that you use a 'Copy and Paste' technique to avoid mistyping the value"
        '
        'frmRenewal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(809, 331)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.AccessText)
        Me.Controls.Add(Me.RenewText)
        Me.Controls.Add(Me.ExpiresText)
        Me.Controls.Add(Me.StatusText)
        Me.Controls.Add(Me.SaveButn)
        Me.Controls.Add(Me.RestoreButn)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmRenewal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Key Renewal"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
