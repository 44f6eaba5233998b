<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMakeGroups
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents UpdateSecButn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GPText1 As System.Windows.Forms.TextBox
    Friend WithEvents GPText2 As System.Windows.Forms.TextBox
    Friend WithEvents GPText3 As System.Windows.Forms.TextBox
    Friend WithEvents GPText4 As System.Windows.Forms.TextBox
    Friend WithEvents GPText5 As System.Windows.Forms.TextBox
    Friend WithEvents GPText6 As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GPText6 = New System.Windows.Forms.TextBox
        Me.GPText5 = New System.Windows.Forms.TextBox
        Me.GPText4 = New System.Windows.Forms.TextBox
        Me.GPText3 = New System.Windows.Forms.TextBox
        Me.GPText2 = New System.Windows.Forms.TextBox
        Me.GPText1 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.UpdateSecButn = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ExitButn = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(9, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(677, 48)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ADD / REMOVE / MODIFY Customer Groups"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.GPText6)
        Me.GroupBox1.Controls.Add(Me.GPText5)
        Me.GroupBox1.Controls.Add(Me.GPText4)
        Me.GroupBox1.Controls.Add(Me.GPText3)
        Me.GroupBox1.Controls.Add(Me.GPText2)
        Me.GroupBox1.Controls.Add(Me.GPText1)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.UpdateSecButn)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(155, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(739, 488)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Customer Groups"
        '
        'GPText6
        '
        Me.GPText6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPText6.Location = New System.Drawing.Point(224, 336)
        Me.GPText6.Name = "GPText6"
        Me.GPText6.Size = New System.Drawing.Size(340, 22)
        Me.GPText6.TabIndex = 5
        '
        'GPText5
        '
        Me.GPText5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPText5.Location = New System.Drawing.Point(224, 296)
        Me.GPText5.Name = "GPText5"
        Me.GPText5.Size = New System.Drawing.Size(340, 22)
        Me.GPText5.TabIndex = 4
        '
        'GPText4
        '
        Me.GPText4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPText4.Location = New System.Drawing.Point(224, 248)
        Me.GPText4.Name = "GPText4"
        Me.GPText4.Size = New System.Drawing.Size(340, 22)
        Me.GPText4.TabIndex = 3
        '
        'GPText3
        '
        Me.GPText3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPText3.Location = New System.Drawing.Point(224, 200)
        Me.GPText3.Name = "GPText3"
        Me.GPText3.Size = New System.Drawing.Size(340, 22)
        Me.GPText3.TabIndex = 2
        '
        'GPText2
        '
        Me.GPText2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPText2.Location = New System.Drawing.Point(224, 152)
        Me.GPText2.Name = "GPText2"
        Me.GPText2.Size = New System.Drawing.Size(340, 22)
        Me.GPText2.TabIndex = 1
        '
        'GPText1
        '
        Me.GPText1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GPText1.Location = New System.Drawing.Point(224, 104)
        Me.GPText1.Name = "GPText1"
        Me.GPText1.Size = New System.Drawing.Size(340, 22)
        Me.GPText1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(43, 427)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(325, 41)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Only GROUPs that contain a text description will appear on the 'Customer Inform" & _
            "ation' displays."
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(136, 344)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 24)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "GROUP 6"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(136, 296)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 24)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "GROUP 5"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(136, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 24)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "GROUP 4"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(136, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 24)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "GROUP 3"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(136, 152)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 24)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "GROUP 2"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(136, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 24)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "GROUP 1"
        '
        'UpdateSecButn
        '
        Me.UpdateSecButn.BackColor = System.Drawing.SystemColors.Control
        Me.UpdateSecButn.Location = New System.Drawing.Point(629, 436)
        Me.UpdateSecButn.Name = "UpdateSecButn"
        Me.UpdateSecButn.Size = New System.Drawing.Size(89, 34)
        Me.UpdateSecButn.TabIndex = 11
        Me.UpdateSecButn.Text = "Update"
        Me.UpdateSecButn.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(288, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 25)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Group Text Descriptions"
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(860, 623)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(114, 34)
        Me.ExitButn.TabIndex = 4
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'frmMakeGroups
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMakeGroups"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMakeGroups"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
