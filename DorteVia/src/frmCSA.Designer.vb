<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCSA
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FEnabled As System.Windows.Forms.RadioButton
    Friend WithEvents FDisabled As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DelButn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CatText As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AddButn As System.Windows.Forms.Button
    Friend WithEvents CSList As System.Windows.Forms.ListBox
    Friend WithEvents UpdateButn As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.AddButn = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.CatText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DelButn = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.CSList = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.FDisabled = New System.Windows.Forms.RadioButton
        Me.FEnabled = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.ExitButn = New System.Windows.Forms.Button
        Me.UpdateButn = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(571, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ADD / REMOVE / MODIFY Comp Seat Categories"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.UpdateButn)
        Me.GroupBox1.Controls.Add(Me.AddButn)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CatText)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.DelButn)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CSList)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.FDisabled)
        Me.GroupBox1.Controls.Add(Me.FEnabled)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(111, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(739, 488)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'AddButn
        '
        Me.AddButn.Location = New System.Drawing.Point(610, 409)
        Me.AddButn.Name = "AddButn"
        Me.AddButn.Size = New System.Drawing.Size(82, 31)
        Me.AddButn.TabIndex = 13
        Me.AddButn.Text = "Add"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(549, 419)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 18)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "then hit"
        '
        'CatText
        '
        Me.CatText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CatText.Location = New System.Drawing.Point(348, 418)
        Me.CatText.Name = "CatText"
        Me.CatText.Size = New System.Drawing.Size(195, 20)
        Me.CatText.TabIndex = 11
        Me.CatText.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(106, 420)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(241, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "To Add a new category enter it here"
        '
        'DelButn
        '
        Me.DelButn.Location = New System.Drawing.Point(399, 362)
        Me.DelButn.Name = "DelButn"
        Me.DelButn.Size = New System.Drawing.Size(82, 31)
        Me.DelButn.TabIndex = 9
        Me.DelButn.Text = "Remove"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(102, 367)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(283, 18)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To Remove a category, highlight it then hit "
        '
        'CSList
        '
        Me.CSList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSList.ItemHeight = 19
        Me.CSList.Location = New System.Drawing.Point(203, 131)
        Me.CSList.Name = "CSList"
        Me.CSList.Size = New System.Drawing.Size(357, 194)
        Me.CSList.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(65, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(237, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Complimentary Seat Categories..."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(49, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(649, 3)
        Me.Panel1.TabIndex = 5
        '
        'FDisabled
        '
        Me.FDisabled.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FDisabled.Location = New System.Drawing.Point(448, 21)
        Me.FDisabled.Name = "FDisabled"
        Me.FDisabled.Size = New System.Drawing.Size(94, 20)
        Me.FDisabled.TabIndex = 4
        Me.FDisabled.Text = "DISABLED"
        '
        'FEnabled
        '
        Me.FEnabled.Checked = True
        Me.FEnabled.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FEnabled.Location = New System.Drawing.Point(350, 21)
        Me.FEnabled.Name = "FEnabled"
        Me.FEnabled.Size = New System.Drawing.Size(94, 20)
        Me.FEnabled.TabIndex = 3
        Me.FEnabled.TabStop = True
        Me.FEnabled.Text = "ENABLED"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(13, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(322, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "The COMP SEAT CATEGORY Feature is "
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(860, 623)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(114, 34)
        Me.ExitButn.TabIndex = 3
        Me.ExitButn.Text = "Exit"
        '
        'UpdateButn
        '
        Me.UpdateButn.Location = New System.Drawing.Point(559, 21)
        Me.UpdateButn.Name = "UpdateButn"
        Me.UpdateButn.Size = New System.Drawing.Size(82, 23)
        Me.UpdateButn.TabIndex = 14
        Me.UpdateButn.Text = "Update"
        '
        'frmCSA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCSA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
