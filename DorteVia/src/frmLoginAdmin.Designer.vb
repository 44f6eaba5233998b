Partial Class frmLoginAdmin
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OKButn As System.Windows.Forms.Button
    Friend WithEvents CancelButn As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nameBox As System.Windows.Forms.TextBox
    Friend WithEvents PWordText As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmLoginAdmin))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PWordText = New System.Windows.Forms.TextBox()
        Me.nameBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OKButn = New System.Windows.Forms.Button()
        Me.CancelButn = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.Controls.Add(Me.PWordText)
        Me.GroupBox1.Controls.Add(Me.nameBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(32, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(289, 108)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Identity"
        '
        'PWordText
        '
        Me.PWordText.Location = New System.Drawing.Point(10, 80)
        Me.PWordText.Name = "PWordText"
        Me.PWordText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PWordText.Size = New System.Drawing.Size(271, 20)
        Me.PWordText.TabIndex = 1
        Me.PWordText.Text = ""
        '
        'nameBox
        '
        Me.nameBox.Location = New System.Drawing.Point(9, 34)
        Me.nameBox.Name = "nameBox"
        Me.nameBox.Size = New System.Drawing.Size(271, 20)
        Me.nameBox.TabIndex = 0
        Me.nameBox.Text = ""
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(84, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Password"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(81, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OKButn
        '
        Me.OKButn.BackColor = System.Drawing.SystemColors.Control
        Me.OKButn.Location = New System.Drawing.Point(236, 137)
        Me.OKButn.Name = "OKButn"
        Me.OKButn.Size = New System.Drawing.Size(85, 33)
        Me.OKButn.TabIndex = 1
        Me.OKButn.Text = "OK"
        '
        'CancelButn
        '
        Me.CancelButn.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButn.Location = New System.Drawing.Point(33, 139)
        Me.CancelButn.Name = "CancelButn"
        Me.CancelButn.Size = New System.Drawing.Size(85, 33)
        Me.CancelButn.TabIndex = 2
        Me.CancelButn.Text = "Cancel"
        '
        'frmLoginAdmin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(350, 185)
        Me.ControlBox = False
        Me.Controls.Add(Me.CancelButn)
        Me.Controls.Add(Me.OKButn)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoginAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ZALVINIA Administrator's Login"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
