<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSections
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NewText As System.Windows.Forms.TextBox
    Friend WithEvents sectionList As System.Windows.Forms.ListBox
    Friend WithEvents ADDSecButn As System.Windows.Forms.Button
    Friend WithEvents UpdateSecButn As System.Windows.Forms.Button
    Friend WithEvents DelSecButn As System.Windows.Forms.Button
    Friend WithEvents SectionMODText As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExitButn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.sectionList = New System.Windows.Forms.ListBox
        Me.SectionMODText = New System.Windows.Forms.TextBox
        Me.NewText = New System.Windows.Forms.TextBox
        Me.DelSecButn = New System.Windows.Forms.Button
        Me.UpdateSecButn = New System.Windows.Forms.Button
        Me.ADDSecButn = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(677, 48)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ADD / REMOVE / MODIFY Theater Section Names"
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(860, 623)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(114, 34)
        Me.ExitButn.TabIndex = 1
        Me.ExitButn.Text = "Exit"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.sectionList)
        Me.GroupBox1.Controls.Add(Me.SectionMODText)
        Me.GroupBox1.Controls.Add(Me.NewText)
        Me.GroupBox1.Controls.Add(Me.DelSecButn)
        Me.GroupBox1.Controls.Add(Me.UpdateSecButn)
        Me.GroupBox1.Controls.Add(Me.ADDSecButn)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(111, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(739, 488)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "The SECTIONS"
        '
        'sectionList
        '
        Me.sectionList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sectionList.ItemHeight = 19
        Me.sectionList.Location = New System.Drawing.Point(28, 66)
        Me.sectionList.Name = "sectionList"
        Me.sectionList.Size = New System.Drawing.Size(385, 156)
        Me.sectionList.TabIndex = 15
        '
        'SectionMODText
        '
        Me.SectionMODText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionMODText.Location = New System.Drawing.Point(244, 348)
        Me.SectionMODText.Name = "SectionMODText"
        Me.SectionMODText.Size = New System.Drawing.Size(204, 22)
        Me.SectionMODText.TabIndex = 14
        Me.SectionMODText.Text = "1"
        '
        'NewText
        '
        Me.NewText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewText.Location = New System.Drawing.Point(244, 264)
        Me.NewText.Name = "NewText"
        Me.NewText.Size = New System.Drawing.Size(204, 22)
        Me.NewText.TabIndex = 13
        Me.NewText.Text = "0"
        '
        'DelSecButn
        '
        Me.DelSecButn.BackColor = System.Drawing.SystemColors.Control
        Me.DelSecButn.Enabled = False
        Me.DelSecButn.Location = New System.Drawing.Point(544, 432)
        Me.DelSecButn.Name = "DelSecButn"
        Me.DelSecButn.Size = New System.Drawing.Size(89, 34)
        Me.DelSecButn.TabIndex = 12
        Me.DelSecButn.Text = "Remove"
        '
        'UpdateSecButn
        '
        Me.UpdateSecButn.BackColor = System.Drawing.SystemColors.Control
        Me.UpdateSecButn.Enabled = False
        Me.UpdateSecButn.Location = New System.Drawing.Point(543, 343)
        Me.UpdateSecButn.Name = "UpdateSecButn"
        Me.UpdateSecButn.Size = New System.Drawing.Size(89, 34)
        Me.UpdateSecButn.TabIndex = 11
        Me.UpdateSecButn.Text = "Update"
        '
        'ADDSecButn
        '
        Me.ADDSecButn.BackColor = System.Drawing.SystemColors.Control
        Me.ADDSecButn.Location = New System.Drawing.Point(543, 257)
        Me.ADDSecButn.Name = "ADDSecButn"
        Me.ADDSecButn.Size = New System.Drawing.Size(89, 34)
        Me.ADDSecButn.TabIndex = 10
        Me.ADDSecButn.Text = "ADD"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(148, 434)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(377, 31)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Highlight the SECTION NAME from the list above, then hit"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(25, 338)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(211, 31)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "Double-Click a SECTION NAME then  modify these contents"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(470, 264)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 21)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "then hit"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(62, 265)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(176, 21)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Enter the SECTION NAME"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label6.Location = New System.Drawing.Point(15, 408)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 21)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "REMOVE A NEW SECTION"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label5.Location = New System.Drawing.Point(12, 316)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(176, 21)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "MODIFY A NEW SECTION"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label4.Location = New System.Drawing.Point(12, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 21)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "ADD A NEW SECTION"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(453, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(237, 98)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Theater Sections may be simply physical areas of the theater but may also be used to simplfy pricing... You can create 'sections ' to which you can then later apply a Price Model."
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(20, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(392, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "These section names will appear on the printed tickets"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(468, 348)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 27)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "then hit"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(169, 442)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(357, 37)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Select the SECTION NAME from the list above, then hit"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmSections
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSections"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmSections"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
