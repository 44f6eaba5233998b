<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMediaSource
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AdminPanel1 As System.Windows.Forms.Panel
    Friend WithEvents preFilledButn As System.Windows.Forms.Button
    Friend WithEvents UpdateButn As System.Windows.Forms.Button
    Friend WithEvents DoneButn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GridText0 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AdminPanel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.AdminPanel1 = New System.Windows.Forms.Panel
        Me.UpdateButn = New System.Windows.Forms.Button
        Me.preFilledButn = New System.Windows.Forms.Button
        Me.DoneButn = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GridText0 = New System.Windows.Forms.TextBox
        Me.AdminPanel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.AdminPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.AdminPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(4, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 27)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Media Source Matrix"
        '
        'AdminPanel1
        '
        Me.AdminPanel1.Controls.Add(Me.UpdateButn)
        Me.AdminPanel1.Controls.Add(Me.preFilledButn)
        Me.AdminPanel1.Location = New System.Drawing.Point(9, 493)
        Me.AdminPanel1.Name = "AdminPanel1"
        Me.AdminPanel1.Size = New System.Drawing.Size(479, 191)
        Me.AdminPanel1.TabIndex = 4
        '
        'UpdateButn
        '
        Me.UpdateButn.BackColor = System.Drawing.SystemColors.Control
        Me.UpdateButn.Location = New System.Drawing.Point(5, 143)
        Me.UpdateButn.Name = "UpdateButn"
        Me.UpdateButn.Size = New System.Drawing.Size(153, 44)
        Me.UpdateButn.TabIndex = 6
        Me.UpdateButn.Text = "Save Matrix"
        '
        'preFilledButn
        '
        Me.preFilledButn.BackColor = System.Drawing.SystemColors.Control
        Me.preFilledButn.Location = New System.Drawing.Point(13, 5)
        Me.preFilledButn.Name = "preFilledButn"
        Me.preFilledButn.Size = New System.Drawing.Size(260, 34)
        Me.preFilledButn.TabIndex = 5
        Me.preFilledButn.Text = "Load this Matrix from Another Project?"
        '
        'DoneButn
        '
        Me.DoneButn.BackColor = System.Drawing.SystemColors.Control
        Me.DoneButn.Location = New System.Drawing.Point(815, 646)
        Me.DoneButn.Name = "DoneButn"
        Me.DoneButn.Size = New System.Drawing.Size(188, 33)
        Me.DoneButn.TabIndex = 7
        Me.DoneButn.Text = "Exit"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(407, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(191, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Media Source Categories"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Blue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.GridText0)
        Me.Panel2.Location = New System.Drawing.Point(10, 124)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(992, 38)
        Me.Panel2.TabIndex = 9
        '
        'GridText0
        '
        Me.GridText0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridText0.Location = New System.Drawing.Point(8, 5)
        Me.GridText0.Name = "GridText0"
        Me.GridText0.Size = New System.Drawing.Size(95, 22)
        Me.GridText0.TabIndex = 0
        Me.GridText0.Text = ""
        Me.GridText0.Visible = False
        '
        'AdminPanel2
        '
        Me.AdminPanel2.Controls.Add(Me.Label4)
        Me.AdminPanel2.Location = New System.Drawing.Point(2, 4)
        Me.AdminPanel2.Name = "AdminPanel2"
        Me.AdminPanel2.Size = New System.Drawing.Size(773, 94)
        Me.AdminPanel2.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(293, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(310, 73)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "10 x 10 matrix to allow tracking of the media sources --  Be careful that modifyi" & _
            "ng an entry *after* sales have occured may produce undesired results in the Medi" & _
            "a Source Reports."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Location = New System.Drawing.Point(11, 166)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(990, 317)
        Me.Panel1.TabIndex = 11
        '
        'frmMediaSource
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DoneButn)
        Me.Controls.Add(Me.AdminPanel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AdminPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMediaSource"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMediaSource"
        Me.AdminPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.AdminPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
