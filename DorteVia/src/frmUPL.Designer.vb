<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUPL
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UserList As System.Windows.Forms.ListBox
    Friend WithEvents ModifyButn As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UText As System.Windows.Forms.TextBox
    Friend WithEvents PText As System.Windows.Forms.TextBox
    Friend WithEvents PCText As System.Windows.Forms.TextBox
    Friend WithEvents Level1 As System.Windows.Forms.RadioButton
    Friend WithEvents Level2 As System.Windows.Forms.RadioButton
    Friend WithEvents AddNewButn As System.Windows.Forms.Button
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents UpdateButn As System.Windows.Forms.Button
    Friend WithEvents PList As System.Windows.Forms.ListBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents DeleteButn As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.UserList = New System.Windows.Forms.ListBox
        Me.ModifyButn = New System.Windows.Forms.Button
        Me.DeleteButn = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AddNewButn = New System.Windows.Forms.Button
        Me.Level2 = New System.Windows.Forms.RadioButton
        Me.Level1 = New System.Windows.Forms.RadioButton
        Me.PCText = New System.Windows.Forms.TextBox
        Me.PText = New System.Windows.Forms.TextBox
        Me.UText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.UpdateButn = New System.Windows.Forms.Button
        Me.ExitButn = New System.Windows.Forms.Button
        Me.PList = New System.Windows.Forms.ListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Current Users"
        '
        'UserList
        '
        Me.UserList.BackColor = System.Drawing.SystemColors.Window
        Me.UserList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserList.ItemHeight = 18
        Me.UserList.Location = New System.Drawing.Point(10, 28)
        Me.UserList.Name = "UserList"
        Me.UserList.Size = New System.Drawing.Size(439, 112)
        Me.UserList.TabIndex = 0
        '
        'ModifyButn
        '
        Me.ModifyButn.BackColor = System.Drawing.SystemColors.Control
        Me.ModifyButn.Location = New System.Drawing.Point(10, 148)
        Me.ModifyButn.Name = "ModifyButn"
        Me.ModifyButn.Size = New System.Drawing.Size(137, 22)
        Me.ModifyButn.TabIndex = 3
        Me.ModifyButn.Text = "Modify Selected User"
        Me.ModifyButn.UseVisualStyleBackColor = False
        '
        'DeleteButn
        '
        Me.DeleteButn.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButn.Location = New System.Drawing.Point(312, 146)
        Me.DeleteButn.Name = "DeleteButn"
        Me.DeleteButn.Size = New System.Drawing.Size(137, 22)
        Me.DeleteButn.TabIndex = 4
        Me.DeleteButn.Text = "Delete Selected User"
        Me.DeleteButn.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkBlue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.AddNewButn)
        Me.Panel1.Controls.Add(Me.Level2)
        Me.Panel1.Controls.Add(Me.Level1)
        Me.Panel1.Controls.Add(Me.PCText)
        Me.Panel1.Controls.Add(Me.PText)
        Me.Panel1.Controls.Add(Me.UText)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(6, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(417, 185)
        Me.Panel1.TabIndex = 5
        '
        'AddNewButn
        '
        Me.AddNewButn.BackColor = System.Drawing.SystemColors.Control
        Me.AddNewButn.ForeColor = System.Drawing.Color.Black
        Me.AddNewButn.Location = New System.Drawing.Point(318, 145)
        Me.AddNewButn.Name = "AddNewButn"
        Me.AddNewButn.Size = New System.Drawing.Size(79, 23)
        Me.AddNewButn.TabIndex = 11
        Me.AddNewButn.Text = "Add As New"
        Me.AddNewButn.UseVisualStyleBackColor = False
        '
        'Level2
        '
        Me.Level2.Checked = True
        Me.Level2.ForeColor = System.Drawing.Color.White
        Me.Level2.Location = New System.Drawing.Point(148, 109)
        Me.Level2.Name = "Level2"
        Me.Level2.Size = New System.Drawing.Size(49, 16)
        Me.Level2.TabIndex = 10
        Me.Level2.TabStop = True
        Me.Level2.Text = "User"
        '
        'Level1
        '
        Me.Level1.ForeColor = System.Drawing.Color.White
        Me.Level1.Location = New System.Drawing.Point(204, 109)
        Me.Level1.Name = "Level1"
        Me.Level1.Size = New System.Drawing.Size(91, 16)
        Me.Level1.TabIndex = 9
        Me.Level1.Text = "Administrator"
        '
        'PCText
        '
        Me.PCText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PCText.Location = New System.Drawing.Point(182, 82)
        Me.PCText.Name = "PCText"
        Me.PCText.PasswordChar = "*"c
        Me.PCText.Size = New System.Drawing.Size(145, 22)
        Me.PCText.TabIndex = 2
        '
        'PText
        '
        Me.PText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PText.Location = New System.Drawing.Point(182, 54)
        Me.PText.Name = "PText"
        Me.PText.PasswordChar = "*"c
        Me.PText.Size = New System.Drawing.Size(145, 22)
        Me.PText.TabIndex = 1
        '
        'UText
        '
        Me.UText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UText.Location = New System.Drawing.Point(182, 28)
        Me.UText.Name = "UText"
        Me.UText.Size = New System.Drawing.Size(145, 22)
        Me.UText.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(71, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Level"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(43, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 18)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Confirm Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(67, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 18)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Password"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(66, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "User Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UpdateButn
        '
        Me.UpdateButn.BackColor = System.Drawing.SystemColors.Control
        Me.UpdateButn.ForeColor = System.Drawing.Color.Black
        Me.UpdateButn.Location = New System.Drawing.Point(11, 403)
        Me.UpdateButn.Name = "UpdateButn"
        Me.UpdateButn.Size = New System.Drawing.Size(79, 23)
        Me.UpdateButn.TabIndex = 13
        Me.UpdateButn.Text = "Update"
        Me.UpdateButn.UseVisualStyleBackColor = False
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.ForeColor = System.Drawing.Color.Black
        Me.ExitButn.Location = New System.Drawing.Point(366, 402)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(79, 35)
        Me.ExitButn.TabIndex = 12
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'PList
        '
        Me.PList.Location = New System.Drawing.Point(259, 2)
        Me.PList.Name = "PList"
        Me.PList.Size = New System.Drawing.Size(110, 17)
        Me.PList.TabIndex = 13
        Me.PList.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 176)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(437, 220)
        Me.TabControl1.TabIndex = 14
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(429, 194)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Credentials"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(429, 194)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Access Rights"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.CheckBox12)
        Me.Panel2.Controls.Add(Me.CheckBox11)
        Me.Panel2.Controls.Add(Me.CheckBox10)
        Me.Panel2.Controls.Add(Me.CheckBox9)
        Me.Panel2.Controls.Add(Me.CheckBox8)
        Me.Panel2.Controls.Add(Me.CheckBox7)
        Me.Panel2.Controls.Add(Me.CheckBox6)
        Me.Panel2.Controls.Add(Me.CheckBox5)
        Me.Panel2.Controls.Add(Me.CheckBox4)
        Me.Panel2.Controls.Add(Me.CheckBox3)
        Me.Panel2.Controls.Add(Me.CheckBox2)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Location = New System.Drawing.Point(6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(417, 185)
        Me.Panel2.TabIndex = 6
        '
        'CheckBox12
        '
        Me.CheckBox12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.White
        Me.CheckBox12.Location = New System.Drawing.Point(9, 145)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(247, 35)
        Me.CheckBox12.TabIndex = 12
        Me.CheckBox12.Text = "Allow House/Reserve/Comp Sales"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.ForeColor = System.Drawing.Color.White
        Me.CheckBox11.Location = New System.Drawing.Point(231, 109)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(145, 20)
        Me.CheckBox11.TabIndex = 11
        Me.CheckBox11.Text = "Allow FAST SALEs"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.White
        Me.CheckBox10.Location = New System.Drawing.Point(231, 89)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(130, 20)
        Me.CheckBox10.TabIndex = 10
        Me.CheckBox10.Text = "CREATE LABELs"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.Color.White
        Me.CheckBox9.Location = New System.Drawing.Point(231, 69)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(85, 20)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.Text = "REFUNDs"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.Color.White
        Me.CheckBox8.Location = New System.Drawing.Point(231, 49)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox8.TabIndex = 8
        Me.CheckBox8.Text = "REPORTs"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.White
        Me.CheckBox7.Location = New System.Drawing.Point(231, 29)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(122, 20)
        Me.CheckBox7.TabIndex = 7
        Me.CheckBox7.Text = "PRINT TICKETs"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.White
        Me.CheckBox6.Location = New System.Drawing.Point(9, 129)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(165, 20)
        Me.CheckBox6.TabIndex = 6
        Me.CheckBox6.Text = "GIFT CARD Reduction"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.White
        Me.CheckBox5.Location = New System.Drawing.Point(9, 109)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(147, 20)
        Me.CheckBox5.TabIndex = 5
        Me.CheckBox5.Text = "Merchandise Sales"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Location = New System.Drawing.Point(9, 89)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(152, 20)
        Me.CheckBox4.TabIndex = 4
        Me.CheckBox4.Text = "Seat CONVERSIONs"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(9, 69)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(137, 20)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "Seat EXCHANGEs"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(9, 49)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(206, 20)
        Me.CheckBox2.TabIndex = 2
        Me.CheckBox2.Text = """On The Fly"" Package Sales"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(2, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(254, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "A Checked Box ENABLES that Menu Function"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(9, 29)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(203, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Regular and Package Sales"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'frmUPL
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(461, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.UpdateButn)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PList)
        Me.Controls.Add(Me.DeleteButn)
        Me.Controls.Add(Me.ModifyButn)
        Me.Controls.Add(Me.UserList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExitButn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmUPL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User and Passwords"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
