<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArchive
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

    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents YellowLbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SrcText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Desttext As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents SrcProjectButn As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CustCountText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CustGoButn As System.Windows.Forms.Button
    Friend WithEvents CustDestText As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents DCText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents NewDestButn As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DateText As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ArcCountText As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents DText As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Stext As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents ActivityList As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents StartButn As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CB5 As System.Windows.Forms.CheckBox
    Friend WithEvents CB4 As System.Windows.Forms.CheckBox
    Friend WithEvents CB3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
    Friend WithEvents CB1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents txtMDBDest As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents SrcMDBButn As System.Windows.Forms.Button
    Friend WithEvents txtMDBSrc As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ExitButn = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.RB2 = New System.Windows.Forms.RadioButton
        Me.RB1 = New System.Windows.Forms.RadioButton
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Desttext = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SrcProjectButn = New System.Windows.Forms.Button
        Me.SrcText = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.CB5 = New System.Windows.Forms.CheckBox
        Me.CB4 = New System.Windows.Forms.CheckBox
        Me.CB3 = New System.Windows.Forms.CheckBox
        Me.CB2 = New System.Windows.Forms.CheckBox
        Me.CB1 = New System.Windows.Forms.CheckBox
        Me.StartButn = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.ShowList = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.ActivityList = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.DText = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.Stext = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.ArcCountText = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.DateText = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.NewDestButn = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.DCText = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CustCountText = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CustGoButn = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.CustDestText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.RB4 = New System.Windows.Forms.RadioButton
        Me.RB3 = New System.Windows.Forms.RadioButton
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.txtMDBDest = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.SrcMDBButn = New System.Windows.Forms.Button
        Me.txtMDBSrc = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.YellowLbl = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(581, 496)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(69, 28)
        Me.ExitButn.TabIndex = 0
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(22, 32)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(628, 458)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.RB2)
        Me.TabPage1.Controls.Add(Me.RB1)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Desttext)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.SrcProjectButn)
        Me.TabPage1.Controls.Add(Me.SrcText)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(620, 429)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Archive Project Database"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(367, 236)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(119, 20)
        Me.RB2.TabIndex = 12
        Me.RB2.Text = "MOVE (Archive)"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Checked = True
        Me.RB1.Location = New System.Drawing.Point(125, 236)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(130, 20)
        Me.RB1.TabIndex = 11
        Me.RB1.TabStop = True
        Me.RB1.Text = "COPY (Snapshot)"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(265, 265)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(87, 38)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "GO"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(96, 198)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(431, 45)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Remember you can not move ZALVINIA Database files that are in use by ZALVINIA... You must close all ZALVINIA programs to be able to archive the Customer.mdb or any project.mdb files."
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(543, 134)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(36, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Desttext
        '
        Me.Desttext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Desttext.Location = New System.Drawing.Point(7, 136)
        Me.Desttext.Name = "Desttext"
        Me.Desttext.Size = New System.Drawing.Size(520, 22)
        Me.Desttext.TabIndex = 7
        Me.Desttext.Text = "Destination Project Database Folder"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(8, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Destination Folder"
        '
        'SrcProjectButn
        '
        Me.SrcProjectButn.BackColor = System.Drawing.SystemColors.Control
        Me.SrcProjectButn.Location = New System.Drawing.Point(543, 64)
        Me.SrcProjectButn.Name = "SrcProjectButn"
        Me.SrcProjectButn.Size = New System.Drawing.Size(36, 23)
        Me.SrcProjectButn.TabIndex = 5
        Me.SrcProjectButn.Text = "..."
        Me.SrcProjectButn.UseVisualStyleBackColor = False
        '
        'SrcText
        '
        Me.SrcText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrcText.Location = New System.Drawing.Point(7, 66)
        Me.SrcText.Name = "SrcText"
        Me.SrcText.Size = New System.Drawing.Size(520, 22)
        Me.SrcText.TabIndex = 4
        Me.SrcText.Text = "Source Project Database Filename"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Source Project"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.CheckBox1)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.StartButn)
        Me.TabPage2.Controls.Add(Me.Button10)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.ShowList)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.ActivityList)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.DText)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Button9)
        Me.TabPage2.Controls.Add(Me.Stext)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(620, 429)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Archive a Show"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ProgressBar2)
        Me.Panel1.Controls.Add(Me.CB5)
        Me.Panel1.Controls.Add(Me.CB4)
        Me.Panel1.Controls.Add(Me.CB3)
        Me.Panel1.Controls.Add(Me.CB2)
        Me.Panel1.Controls.Add(Me.CB1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(65, 226)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(445, 71)
        Me.Panel1.TabIndex = 29
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(5, 54)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(432, 12)
        Me.ProgressBar2.Step = 1
        Me.ProgressBar2.TabIndex = 34
        Me.ProgressBar2.Visible = False
        '
        'CB5
        '
        Me.CB5.BackColor = System.Drawing.Color.White
        Me.CB5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB5.ForeColor = System.Drawing.Color.Blue
        Me.CB5.Location = New System.Drawing.Point(258, 33)
        Me.CB5.Name = "CB5"
        Me.CB5.Size = New System.Drawing.Size(127, 22)
        Me.CB5.TabIndex = 33
        Me.CB5.Text = "Final Components"
        Me.CB5.UseVisualStyleBackColor = False
        '
        'CB4
        '
        Me.CB4.BackColor = System.Drawing.Color.White
        Me.CB4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB4.ForeColor = System.Drawing.Color.Blue
        Me.CB4.Location = New System.Drawing.Point(71, 33)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(183, 20)
        Me.CB4.TabIndex = 32
        Me.CB4.Text = "Performance Seating Charts"
        Me.CB4.UseVisualStyleBackColor = False
        '
        'CB3
        '
        Me.CB3.BackColor = System.Drawing.Color.White
        Me.CB3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB3.ForeColor = System.Drawing.Color.Blue
        Me.CB3.Location = New System.Drawing.Point(204, 5)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(239, 17)
        Me.CB3.TabIndex = 31
        Me.CB3.Text = "Price Model Categories (Price Codes)"
        Me.CB3.UseVisualStyleBackColor = False
        '
        'CB2
        '
        Me.CB2.BackColor = System.Drawing.Color.White
        Me.CB2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB2.ForeColor = System.Drawing.Color.Blue
        Me.CB2.Location = New System.Drawing.Point(98, 5)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(106, 17)
        Me.CB2.TabIndex = 30
        Me.CB2.Text = "Price Models"
        Me.CB2.UseVisualStyleBackColor = False
        '
        'CB1
        '
        Me.CB1.BackColor = System.Drawing.Color.White
        Me.CB1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB1.ForeColor = System.Drawing.Color.Blue
        Me.CB1.Location = New System.Drawing.Point(4, 5)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(85, 17)
        Me.CB1.TabIndex = 29
        Me.CB1.Text = "Financials"
        Me.CB1.UseVisualStyleBackColor = False
        '
        'StartButn
        '
        Me.StartButn.BackColor = System.Drawing.SystemColors.Control
        Me.StartButn.Location = New System.Drawing.Point(537, 185)
        Me.StartButn.Name = "StartButn"
        Me.StartButn.Size = New System.Drawing.Size(63, 23)
        Me.StartButn.TabIndex = 23
        Me.StartButn.Text = "Start"
        Me.StartButn.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        Me.Button10.Location = New System.Drawing.Point(255, 113)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(272, 23)
        Me.Button10.TabIndex = 17
        Me.Button10.Text = "Create New Archive Destination"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(60, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(471, 14)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "__________________________________________________________________________"
        '
        'ShowList
        '
        Me.ShowList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShowList.Location = New System.Drawing.Point(12, 185)
        Me.ShowList.Name = "ShowList"
        Me.ShowList.Size = New System.Drawing.Size(518, 24)
        Me.ShowList.TabIndex = 21
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(14, 166)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(142, 18)
        Me.Label15.TabIndex = 20
        Me.Label15.Text = "Show To Move (Archive)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(42, 302)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 16)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Activity List"
        '
        'ActivityList
        '
        Me.ActivityList.Location = New System.Drawing.Point(39, 322)
        Me.ActivityList.Multiline = True
        Me.ActivityList.Name = "ActivityList"
        Me.ActivityList.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ActivityList.Size = New System.Drawing.Size(525, 99)
        Me.ActivityList.TabIndex = 18
        Me.ActivityList.WordWrap = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Location = New System.Drawing.Point(543, 87)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(26, 23)
        Me.Button8.TabIndex = 14
        Me.Button8.Text = "..."
        Me.Button8.UseVisualStyleBackColor = False
        '
        'DText
        '
        Me.DText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DText.Location = New System.Drawing.Point(7, 89)
        Me.DText.Name = "DText"
        Me.DText.Size = New System.Drawing.Size(520, 22)
        Me.DText.TabIndex = 13
        Me.DText.Text = "Destination Project Database Folder and Filename"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 70)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 12)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Destination Folder"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.Location = New System.Drawing.Point(543, 30)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(26, 23)
        Me.Button9.TabIndex = 11
        Me.Button9.Text = "..."
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Stext
        '
        Me.Stext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Stext.Location = New System.Drawing.Point(7, 32)
        Me.Stext.Name = "Stext"
        Me.Stext.Size = New System.Drawing.Size(520, 22)
        Me.Stext.TabIndex = 10
        Me.Stext.Text = "Source Project Database Filename"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(6, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 17)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Source Project"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(620, 402)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Backup Customer Database"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.ArcCountText)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.DateText)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.NewDestButn)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.DCText)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.CustCountText)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(598, 229)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Move (Archive)"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(11, 209)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(575, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 25
        Me.ProgressBar1.Visible = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.Location = New System.Drawing.Point(539, 157)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(47, 36)
        Me.Button7.TabIndex = 24
        Me.Button7.Text = "GO"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Location = New System.Drawing.Point(401, 175)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(114, 23)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = "Refresh Count"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'ArcCountText
        '
        Me.ArcCountText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArcCountText.Location = New System.Drawing.Point(400, 150)
        Me.ArcCountText.Name = "ArcCountText"
        Me.ArcCountText.Size = New System.Drawing.Size(115, 22)
        Me.ArcCountText.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(272, 146)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 28)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Count of Customers this date will archive"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(138, 196)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "MM/DD/YY"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(77, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(471, 14)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "__________________________________________________________________________"
        '
        'DateText
        '
        Me.DateText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateText.Location = New System.Drawing.Point(128, 174)
        Me.DateText.Name = "DateText"
        Me.DateText.Size = New System.Drawing.Size(83, 22)
        Me.DateText.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(246, 28)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Archive Customers who have not purchased any tickets since..."
        '
        'NewDestButn
        '
        Me.NewDestButn.BackColor = System.Drawing.SystemColors.Control
        Me.NewDestButn.Location = New System.Drawing.Point(262, 98)
        Me.NewDestButn.Name = "NewDestButn"
        Me.NewDestButn.Size = New System.Drawing.Size(272, 21)
        Me.NewDestButn.TabIndex = 16
        Me.NewDestButn.Text = "Create New Archive Destination"
        Me.NewDestButn.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Location = New System.Drawing.Point(278, 17)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(114, 23)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "Refresh Count"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Location = New System.Drawing.Point(551, 70)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(26, 23)
        Me.Button4.TabIndex = 14
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = False
        '
        'DCText
        '
        Me.DCText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCText.Location = New System.Drawing.Point(15, 72)
        Me.DCText.Name = "DCText"
        Me.DCText.Size = New System.Drawing.Size(520, 22)
        Me.DCText.TabIndex = 13
        Me.DCText.Text = "Destination Customer Database Folder and Filename"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(218, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Destination Customer Database"
        '
        'CustCountText
        '
        Me.CustCountText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustCountText.Location = New System.Drawing.Point(158, 18)
        Me.CustCountText.Name = "CustCountText"
        Me.CustCountText.Size = New System.Drawing.Size(115, 22)
        Me.CustCountText.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(11, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Current Customer Count"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CustGoButn)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.CustDestText)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(598, 145)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Copy (Snapshot)"
        '
        'CustGoButn
        '
        Me.CustGoButn.BackColor = System.Drawing.SystemColors.Control
        Me.CustGoButn.Location = New System.Drawing.Point(441, 85)
        Me.CustGoButn.Name = "CustGoButn"
        Me.CustGoButn.Size = New System.Drawing.Size(47, 36)
        Me.CustGoButn.TabIndex = 13
        Me.CustGoButn.Text = "GO"
        Me.CustGoButn.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(13, 82)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(390, 49)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Remember you can not move ZALVINIA Database files that are in use by ZALVINIA... You must close all ZALVINIA programs to be able to archive the Customer.mdb or any project.mdb files."
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(541, 41)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(26, 23)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = False
        '
        'CustDestText
        '
        Me.CustDestText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CustDestText.Location = New System.Drawing.Point(5, 43)
        Me.CustDestText.Name = "CustDestText"
        Me.CustDestText.Size = New System.Drawing.Size(520, 22)
        Me.CustDestText.TabIndex = 10
        Me.CustDestText.Text = "Customer Database Destination Folder"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Destination Folder"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.RB4)
        Me.TabPage4.Controls.Add(Me.RB3)
        Me.TabPage4.Controls.Add(Me.Button11)
        Me.TabPage4.Controls.Add(Me.Label17)
        Me.TabPage4.Controls.Add(Me.Button12)
        Me.TabPage4.Controls.Add(Me.txtMDBDest)
        Me.TabPage4.Controls.Add(Me.Label18)
        Me.TabPage4.Controls.Add(Me.SrcMDBButn)
        Me.TabPage4.Controls.Add(Me.txtMDBSrc)
        Me.TabPage4.Controls.Add(Me.Label19)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(620, 402)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Archive any MDB"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.Location = New System.Drawing.Point(363, 295)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(119, 20)
        Me.RB4.TabIndex = 20
        Me.RB4.Text = "MOVE (Archive)"
        Me.RB4.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Checked = True
        Me.RB3.Location = New System.Drawing.Point(121, 295)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(130, 20)
        Me.RB3.TabIndex = 19
        Me.RB3.TabStop = True
        Me.RB3.Text = "COPY (Snapshot)"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.SystemColors.Control
        Me.Button11.Location = New System.Drawing.Point(259, 341)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(87, 38)
        Me.Button11.TabIndex = 18
        Me.Button11.Text = "GO"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Blue
        Me.Label17.Location = New System.Drawing.Point(119, 225)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(431, 45)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Remember you can not move ZALVINIA Database files that are in use by ZALVINIA... You must close all ZALVINIA programs to be able to archive the COUPON.mdb, TRANSACTIONS.mdb or TICKETS.mdb files."
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.SystemColors.Control
        Me.Button12.Location = New System.Drawing.Point(566, 161)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(26, 23)
        Me.Button12.TabIndex = 16
        Me.Button12.Text = "..."
        Me.Button12.UseVisualStyleBackColor = False
        '
        'txtMDBDest
        '
        Me.txtMDBDest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMDBDest.Location = New System.Drawing.Point(30, 163)
        Me.txtMDBDest.Name = "txtMDBDest"
        Me.txtMDBDest.Size = New System.Drawing.Size(520, 22)
        Me.txtMDBDest.TabIndex = 15
        Me.txtMDBDest.Text = "Destination for ARCHIVE Database Folder"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(31, 141)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(115, 17)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "Destination Folder"
        '
        'SrcMDBButn
        '
        Me.SrcMDBButn.BackColor = System.Drawing.SystemColors.Control
        Me.SrcMDBButn.Location = New System.Drawing.Point(566, 91)
        Me.SrcMDBButn.Name = "SrcMDBButn"
        Me.SrcMDBButn.Size = New System.Drawing.Size(26, 23)
        Me.SrcMDBButn.TabIndex = 13
        Me.SrcMDBButn.Text = "..."
        Me.SrcMDBButn.UseVisualStyleBackColor = False
        '
        'txtMDBSrc
        '
        Me.txtMDBSrc.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMDBSrc.Location = New System.Drawing.Point(30, 93)
        Me.txtMDBSrc.Name = "txtMDBSrc"
        Me.txtMDBSrc.Size = New System.Drawing.Size(520, 22)
        Me.txtMDBSrc.TabIndex = 12
        Me.txtMDBSrc.Text = "Source Database Filename"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(29, 72)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 17)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Source MDB"
        '
        'YellowLbl
        '
        Me.YellowLbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.YellowLbl.ForeColor = System.Drawing.Color.Yellow
        Me.YellowLbl.Location = New System.Drawing.Point(8, 8)
        Me.YellowLbl.Name = "YellowLbl"
        Me.YellowLbl.Size = New System.Drawing.Size(623, 17)
        Me.YellowLbl.TabIndex = 2
        Me.YellowLbl.Text = "Move an entire project database file from one folder to another..."
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.White
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox1.Location = New System.Drawing.Point(162, 150)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(290, 32)
        Me.CheckBox1.TabIndex = 30
        Me.CheckBox1.Text = "Include MEDIA SOURCEs, CompSeat Categories, and Theater Sections in this action ?"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'frmArchive
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(665, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.YellowLbl)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ExitButn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmArchive"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archive Projects, Customers, Shows, and Performances"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
