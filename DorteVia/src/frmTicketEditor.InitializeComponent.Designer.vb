Partial Class frmTicketEditor
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTicketEditor))
		Me.ExitButn = New System.Windows.Forms.Button
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.TicketList = New System.Windows.Forms.ListBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.DelTemplateButn = New System.Windows.Forms.Button
		Me.ChgFontButn = New System.Windows.Forms.Button
		Me.AddObjectButn = New System.Windows.Forms.Button
		Me.UnselectAllButn = New System.Windows.Forms.Button
		Me.DelAllButn = New System.Windows.Forms.Button
		Me.DelObjButn = New System.Windows.Forms.Button
		Me.ViewButn = New System.Windows.Forms.Button
		Me.PrintButn = New System.Windows.Forms.Button
		Me.SaveChangesBtun = New System.Windows.Forms.Button
		Me.SaveAsNewButn = New System.Windows.Forms.Button
		Me.DescLbl = New System.Windows.Forms.Label
		Me.TicketObjList = New System.Windows.Forms.ComboBox
		Me.CurSelectedText = New System.Windows.Forms.TextBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.CurSelFont = New System.Windows.Forms.TextBox
		Me.NudgeFrame = New System.Windows.Forms.GroupBox
		Me.smallnButnd = New System.Windows.Forms.Button
		Me.smallnButnu = New System.Windows.Forms.Button
		Me.smallnButnr = New System.Windows.Forms.Button
		Me.smallnButnl = New System.Windows.Forms.Button
		Me.NButnD = New System.Windows.Forms.Button
		Me.NButnU = New System.Windows.Forms.Button
		Me.NButnR = New System.Windows.Forms.Button
		Me.NButnL = New System.Windows.Forms.Button
		Me.Label11 = New System.Windows.Forms.Label
		Me.WidthText = New System.Windows.Forms.TextBox
		Me.HeightText = New System.Windows.Forms.TextBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.PosYLbl = New System.Windows.Forms.Label
		Me.PosXLbl = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.CenterJustify = New System.Windows.Forms.RadioButton
		Me.LeftJustify = New System.Windows.Forms.RadioButton
		Me.Label14 = New System.Windows.Forms.Label
		Me.Panel2 = New System.Windows.Forms.Panel
		Me.SelectShape = New System.Windows.Forms.Panel
		Me.OneTextObject = New System.Windows.Forms.TextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.ENDVPFrameButn = New System.Windows.Forms.Button
		Me.VPFrame = New System.Windows.Forms.Panel
		Me.Label17 = New System.Windows.Forms.Label
		Me.ViewPro1 = New AxVIEWPR32Lib.AxViewPro
		Me.FontDialog1 = New System.Windows.Forms.FontDialog
		Me.TicketOutline = New System.Windows.Forms.Panel
		Me.Label16 = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label18 = New System.Windows.Forms.Label
		Me.txtMargLEFT = New System.Windows.Forms.TextBox
		Me.txtMargTOP = New System.Windows.Forms.TextBox
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.grpIMAGE = New System.Windows.Forms.GroupBox
		Me.btnChangeIMG = New System.Windows.Forms.Button
		Me.txtIMGHeight = New System.Windows.Forms.TextBox
		Me.txtIMGWidth = New System.Windows.Forms.TextBox
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.PictureBox1 = New System.Windows.Forms.PictureBox
		Me.NudgeFrame.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.VPFrame.SuspendLayout()
		CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.grpIMAGE.SuspendLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ExitButn
		'
		Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
		Me.ExitButn.Location = New System.Drawing.Point(896, 646)
		Me.ExitButn.Name = "ExitButn"
		Me.ExitButn.Size = New System.Drawing.Size(94, 28)
		Me.ExitButn.TabIndex = 0
		Me.ExitButn.Text = "Exit"
		Me.ExitButn.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Red
		Me.Label1.Location = New System.Drawing.Point(5, 6)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(199, 27)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "TICKET EDITOR"
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(260, 13)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(118, 17)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Ticket Templates"
		'
		'TicketList
		'
		Me.TicketList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TicketList.ItemHeight = 16
		Me.TicketList.Location = New System.Drawing.Point(391, 11)
		Me.TicketList.Name = "TicketList"
		Me.TicketList.Size = New System.Drawing.Size(269, 68)
		Me.TicketList.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(649, 364)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(211, 17)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Currently Selected Object Type"
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(647, 420)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(211, 17)
		Me.Label4.TabIndex = 5
		Me.Label4.Text = "Currently Selected Object Font"
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(431, 496)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(103, 22)
		Me.Label5.TabIndex = 6
		Me.Label5.Text = "Ticket Objects"
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(431, 524)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(133, 22)
		Me.Label6.TabIndex = 7
		Me.Label6.Text = "Object Description"
		'
		'Label7
		'
		Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(881, 12)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(118, 19)
		Me.Label7.TabIndex = 8
		Me.Label7.Text = "Ticket Stock Size"
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(909, 32)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(66, 22)
		Me.Label8.TabIndex = 9
		Me.Label8.Text = "In Inches"
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(894, 61)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(38, 15)
		Me.Label9.TabIndex = 10
		Me.Label9.Text = "Width"
		'
		'Label10
		'
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(890, 83)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(41, 15)
		Me.Label10.TabIndex = 11
		Me.Label10.Text = "Height"
		'
		'DelTemplateButn
		'
		Me.DelTemplateButn.BackColor = System.Drawing.SystemColors.Control
		Me.DelTemplateButn.Location = New System.Drawing.Point(667, 12)
		Me.DelTemplateButn.Name = "DelTemplateButn"
		Me.DelTemplateButn.Size = New System.Drawing.Size(151, 22)
		Me.DelTemplateButn.TabIndex = 12
		Me.DelTemplateButn.Text = "Delete Selected Template"
		Me.DelTemplateButn.UseVisualStyleBackColor = False
		'
		'ChgFontButn
		'
		Me.ChgFontButn.BackColor = System.Drawing.SystemColors.Control
		Me.ChgFontButn.Location = New System.Drawing.Point(901, 106)
		Me.ChgFontButn.Name = "ChgFontButn"
		Me.ChgFontButn.Size = New System.Drawing.Size(86, 22)
		Me.ChgFontButn.TabIndex = 13
		Me.ChgFontButn.Text = "Change Font"
		Me.ChgFontButn.UseVisualStyleBackColor = False
		'
		'AddObjectButn
		'
		Me.AddObjectButn.BackColor = System.Drawing.SystemColors.Control
		Me.AddObjectButn.Location = New System.Drawing.Point(763, 494)
		Me.AddObjectButn.Name = "AddObjectButn"
		Me.AddObjectButn.Size = New System.Drawing.Size(105, 22)
		Me.AddObjectButn.TabIndex = 14
		Me.AddObjectButn.Text = "Add This Object"
		Me.AddObjectButn.UseVisualStyleBackColor = False
		'
		'UnselectAllButn
		'
		Me.UnselectAllButn.BackColor = System.Drawing.SystemColors.Control
		Me.UnselectAllButn.Location = New System.Drawing.Point(898, 430)
		Me.UnselectAllButn.Name = "UnselectAllButn"
		Me.UnselectAllButn.Size = New System.Drawing.Size(105, 22)
		Me.UnselectAllButn.TabIndex = 15
		Me.UnselectAllButn.Text = "UnSelect All"
		Me.UnselectAllButn.UseVisualStyleBackColor = False
		'
		'DelAllButn
		'
		Me.DelAllButn.BackColor = System.Drawing.SystemColors.Control
		Me.DelAllButn.Location = New System.Drawing.Point(899, 496)
		Me.DelAllButn.Name = "DelAllButn"
		Me.DelAllButn.Size = New System.Drawing.Size(105, 22)
		Me.DelAllButn.TabIndex = 16
		Me.DelAllButn.Text = "Delete All Objects"
		Me.DelAllButn.UseVisualStyleBackColor = False
		'
		'DelObjButn
		'
		Me.DelObjButn.BackColor = System.Drawing.SystemColors.Control
		Me.DelObjButn.Location = New System.Drawing.Point(898, 464)
		Me.DelObjButn.Name = "DelObjButn"
		Me.DelObjButn.Size = New System.Drawing.Size(105, 22)
		Me.DelObjButn.TabIndex = 17
		Me.DelObjButn.Text = "Delete Object"
		Me.DelObjButn.UseVisualStyleBackColor = False
		'
		'ViewButn
		'
		Me.ViewButn.BackColor = System.Drawing.SystemColors.Control
		Me.ViewButn.Location = New System.Drawing.Point(899, 550)
		Me.ViewButn.Name = "ViewButn"
		Me.ViewButn.Size = New System.Drawing.Size(105, 22)
		Me.ViewButn.TabIndex = 18
		Me.ViewButn.Text = "View Test Ticket"
		Me.ViewButn.UseVisualStyleBackColor = False
		'
		'PrintButn
		'
		Me.PrintButn.BackColor = System.Drawing.SystemColors.Control
		Me.PrintButn.Location = New System.Drawing.Point(899, 579)
		Me.PrintButn.Name = "PrintButn"
		Me.PrintButn.Size = New System.Drawing.Size(105, 22)
		Me.PrintButn.TabIndex = 19
		Me.PrintButn.Text = "Print Test Ticket"
		Me.PrintButn.UseVisualStyleBackColor = False
		'
		'SaveChangesBtun
		'
		Me.SaveChangesBtun.BackColor = System.Drawing.SystemColors.Control
		Me.SaveChangesBtun.Location = New System.Drawing.Point(644, 594)
		Me.SaveChangesBtun.Name = "SaveChangesBtun"
		Me.SaveChangesBtun.Size = New System.Drawing.Size(222, 28)
		Me.SaveChangesBtun.TabIndex = 20
		Me.SaveChangesBtun.Text = "Save Changes to This Design"
		Me.SaveChangesBtun.UseVisualStyleBackColor = False
		'
		'SaveAsNewButn
		'
		Me.SaveAsNewButn.BackColor = System.Drawing.SystemColors.Control
		Me.SaveAsNewButn.Location = New System.Drawing.Point(646, 645)
		Me.SaveAsNewButn.Name = "SaveAsNewButn"
		Me.SaveAsNewButn.Size = New System.Drawing.Size(222, 28)
		Me.SaveAsNewButn.TabIndex = 21
		Me.SaveAsNewButn.Text = "Save This Design as a New Template"
		Me.SaveAsNewButn.UseVisualStyleBackColor = False
		'
		'DescLbl
		'
		Me.DescLbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.DescLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DescLbl.ForeColor = System.Drawing.Color.Blue
		Me.DescLbl.Location = New System.Drawing.Point(433, 549)
		Me.DescLbl.Name = "DescLbl"
		Me.DescLbl.Size = New System.Drawing.Size(435, 22)
		Me.DescLbl.TabIndex = 22
		'
		'TicketObjList
		'
		Me.TicketObjList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.TicketObjList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TicketObjList.Location = New System.Drawing.Point(531, 494)
		Me.TicketObjList.Name = "TicketObjList"
		Me.TicketObjList.Size = New System.Drawing.Size(218, 24)
		Me.TicketObjList.TabIndex = 0
		'
		'CurSelectedText
		'
		Me.CurSelectedText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CurSelectedText.Location = New System.Drawing.Point(645, 387)
		Me.CurSelectedText.Name = "CurSelectedText"
		Me.CurSelectedText.Size = New System.Drawing.Size(214, 22)
		Me.CurSelectedText.TabIndex = 24
		'
		'Panel1
		'
		Me.Panel1.BackColor = System.Drawing.Color.Red
		Me.Panel1.Location = New System.Drawing.Point(641, 385)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(221, 28)
		Me.Panel1.TabIndex = 25
		'
		'CurSelFont
		'
		Me.CurSelFont.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CurSelFont.Location = New System.Drawing.Point(648, 439)
		Me.CurSelFont.Name = "CurSelFont"
		Me.CurSelFont.Size = New System.Drawing.Size(214, 22)
		Me.CurSelFont.TabIndex = 26
		Me.CurSelFont.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'NudgeFrame
		'
		Me.NudgeFrame.Controls.Add(Me.smallnButnd)
		Me.NudgeFrame.Controls.Add(Me.smallnButnu)
		Me.NudgeFrame.Controls.Add(Me.smallnButnr)
		Me.NudgeFrame.Controls.Add(Me.smallnButnl)
		Me.NudgeFrame.Controls.Add(Me.NButnD)
		Me.NudgeFrame.Controls.Add(Me.NButnU)
		Me.NudgeFrame.Controls.Add(Me.NButnR)
		Me.NudgeFrame.Controls.Add(Me.NButnL)
		Me.NudgeFrame.Controls.Add(Me.Label11)
		Me.NudgeFrame.Location = New System.Drawing.Point(893, 134)
		Me.NudgeFrame.Name = "NudgeFrame"
		Me.NudgeFrame.Size = New System.Drawing.Size(109, 91)
		Me.NudgeFrame.TabIndex = 27
		Me.NudgeFrame.TabStop = False
		Me.NudgeFrame.Text = "Nudge"
		'
		'smallnButnd
		'
		Me.smallnButnd.BackColor = System.Drawing.SystemColors.Control
		Me.smallnButnd.Location = New System.Drawing.Point(85, 67)
		Me.smallnButnd.Name = "smallnButnd"
		Me.smallnButnd.Size = New System.Drawing.Size(14, 17)
		Me.smallnButnd.TabIndex = 8
		Me.smallnButnd.Text = "d"
		Me.smallnButnd.UseVisualStyleBackColor = False
		'
		'smallnButnu
		'
		Me.smallnButnu.BackColor = System.Drawing.SystemColors.Control
		Me.smallnButnu.Location = New System.Drawing.Point(58, 67)
		Me.smallnButnu.Name = "smallnButnu"
		Me.smallnButnu.Size = New System.Drawing.Size(14, 17)
		Me.smallnButnu.TabIndex = 7
		Me.smallnButnu.Text = "u"
		Me.smallnButnu.UseVisualStyleBackColor = False
		'
		'smallnButnr
		'
		Me.smallnButnr.BackColor = System.Drawing.SystemColors.Control
		Me.smallnButnr.Location = New System.Drawing.Point(32, 67)
		Me.smallnButnr.Name = "smallnButnr"
		Me.smallnButnr.Size = New System.Drawing.Size(14, 17)
		Me.smallnButnr.TabIndex = 6
		Me.smallnButnr.Text = "r"
		Me.smallnButnr.UseVisualStyleBackColor = False
		'
		'smallnButnl
		'
		Me.smallnButnl.BackColor = System.Drawing.SystemColors.Control
		Me.smallnButnl.Location = New System.Drawing.Point(8, 67)
		Me.smallnButnl.Name = "smallnButnl"
		Me.smallnButnl.Size = New System.Drawing.Size(14, 17)
		Me.smallnButnl.TabIndex = 5
		Me.smallnButnl.Text = "l"
		Me.smallnButnl.UseVisualStyleBackColor = False
		'
		'NButnD
		'
		Me.NButnD.BackColor = System.Drawing.SystemColors.Control
		Me.NButnD.Location = New System.Drawing.Point(80, 20)
		Me.NButnD.Name = "NButnD"
		Me.NButnD.Size = New System.Drawing.Size(23, 23)
		Me.NButnD.TabIndex = 4
		Me.NButnD.Text = "D"
		Me.NButnD.UseVisualStyleBackColor = False
		'
		'NButnU
		'
		Me.NButnU.BackColor = System.Drawing.SystemColors.Control
		Me.NButnU.Location = New System.Drawing.Point(55, 20)
		Me.NButnU.Name = "NButnU"
		Me.NButnU.Size = New System.Drawing.Size(23, 23)
		Me.NButnU.TabIndex = 3
		Me.NButnU.Text = "U"
		Me.NButnU.UseVisualStyleBackColor = False
		'
		'NButnR
		'
		Me.NButnR.BackColor = System.Drawing.SystemColors.Control
		Me.NButnR.Location = New System.Drawing.Point(29, 20)
		Me.NButnR.Name = "NButnR"
		Me.NButnR.Size = New System.Drawing.Size(23, 23)
		Me.NButnR.TabIndex = 2
		Me.NButnR.Text = "R"
		Me.NButnR.UseVisualStyleBackColor = False
		'
		'NButnL
		'
		Me.NButnL.BackColor = System.Drawing.SystemColors.Control
		Me.NButnL.Location = New System.Drawing.Point(4, 20)
		Me.NButnL.Name = "NButnL"
		Me.NButnL.Size = New System.Drawing.Size(23, 23)
		Me.NButnL.TabIndex = 1
		Me.NButnL.Text = "L"
		Me.NButnL.UseVisualStyleBackColor = False
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Location = New System.Drawing.Point(2, 50)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(105, 13)
		Me.Label11.TabIndex = 0
		Me.Label11.Text = "small nudges"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'WidthText
		'
		Me.WidthText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.WidthText.Location = New System.Drawing.Point(937, 55)
		Me.WidthText.Name = "WidthText"
		Me.WidthText.Size = New System.Drawing.Size(49, 20)
		Me.WidthText.TabIndex = 28
		Me.WidthText.TabStop = False
		'
		'HeightText
		'
		Me.HeightText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.HeightText.Location = New System.Drawing.Point(937, 77)
		Me.HeightText.Name = "HeightText"
		Me.HeightText.Size = New System.Drawing.Size(49, 20)
		Me.HeightText.TabIndex = 29
		Me.HeightText.TabStop = False
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.PosYLbl)
		Me.GroupBox2.Controls.Add(Me.PosXLbl)
		Me.GroupBox2.Controls.Add(Me.Label13)
		Me.GroupBox2.Controls.Add(Me.Label12)
		Me.GroupBox2.Location = New System.Drawing.Point(891, 224)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(113, 40)
		Me.GroupBox2.TabIndex = 30
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Position"
		'
		'PosYLbl
		'
		Me.PosYLbl.BackColor = System.Drawing.Color.White
		Me.PosYLbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PosYLbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PosYLbl.Location = New System.Drawing.Point(76, 12)
		Me.PosYLbl.Name = "PosYLbl"
		Me.PosYLbl.Size = New System.Drawing.Size(34, 17)
		Me.PosYLbl.TabIndex = 4
		Me.PosYLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'PosXLbl
		'
		Me.PosXLbl.BackColor = System.Drawing.Color.White
		Me.PosXLbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PosXLbl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PosXLbl.Location = New System.Drawing.Point(20, 12)
		Me.PosXLbl.Name = "PosXLbl"
		Me.PosXLbl.Size = New System.Drawing.Size(34, 17)
		Me.PosXLbl.TabIndex = 3
		Me.PosXLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Location = New System.Drawing.Point(59, 14)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(16, 13)
		Me.Label13.TabIndex = 2
		Me.Label13.Text = "Y"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Location = New System.Drawing.Point(1, 14)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(16, 13)
		Me.Label12.TabIndex = 1
		Me.Label12.Text = "X"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.CenterJustify)
		Me.GroupBox3.Controls.Add(Me.LeftJustify)
		Me.GroupBox3.Location = New System.Drawing.Point(894, 265)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(113, 68)
		Me.GroupBox3.TabIndex = 31
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Object Justify"
		'
		'CenterJustify
		'
		Me.CenterJustify.Checked = True
		Me.CenterJustify.Location = New System.Drawing.Point(16, 40)
		Me.CenterJustify.Name = "CenterJustify"
		Me.CenterJustify.Size = New System.Drawing.Size(71, 22)
		Me.CenterJustify.TabIndex = 1
		Me.CenterJustify.TabStop = True
		Me.CenterJustify.Text = "Center"
		'
		'LeftJustify
		'
		Me.LeftJustify.Location = New System.Drawing.Point(16, 19)
		Me.LeftJustify.Name = "LeftJustify"
		Me.LeftJustify.Size = New System.Drawing.Size(71, 18)
		Me.LeftJustify.TabIndex = 0
		Me.LeftJustify.Text = "Left"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Red
		Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.Color.White
		Me.Label14.Location = New System.Drawing.Point(667, 46)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(126, 19)
		Me.Label14.TabIndex = 32
		Me.Label14.Text = "A Selected Object"
		Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.Red
		Me.Panel2.Location = New System.Drawing.Point(896, 493)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(112, 28)
		Me.Panel2.TabIndex = 33
		'
		'SelectShape
		'
		Me.SelectShape.BackColor = System.Drawing.Color.Red
		Me.SelectShape.Location = New System.Drawing.Point(757, 106)
		Me.SelectShape.Name = "SelectShape"
		Me.SelectShape.Size = New System.Drawing.Size(120, 14)
		Me.SelectShape.TabIndex = 34
		Me.SelectShape.Visible = False
		'
		'OneTextObject
		'
		Me.OneTextObject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.OneTextObject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OneTextObject.Location = New System.Drawing.Point(736, 123)
		Me.OneTextObject.Name = "OneTextObject"
		Me.OneTextObject.Size = New System.Drawing.Size(150, 20)
		Me.OneTextObject.TabIndex = 35
		Me.OneTextObject.Text = "aTextObject"
		Me.OneTextObject.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.OneTextObject.Visible = False
		'
		'Label15
		'
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(31, 87)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(402, 15)
		Me.Label15.TabIndex = 36
		Me.Label15.Text = "Note: Objects placed into the template will actually print centered to the object"
		'
		'ENDVPFrameButn
		'
		Me.ENDVPFrameButn.Location = New System.Drawing.Point(886, 632)
		Me.ENDVPFrameButn.Name = "ENDVPFrameButn"
		Me.ENDVPFrameButn.Size = New System.Drawing.Size(69, 26)
		Me.ENDVPFrameButn.TabIndex = 0
		Me.ENDVPFrameButn.Text = "Exit"
		'
		'VPFrame
		'
		Me.VPFrame.BackColor = System.Drawing.SystemColors.Control
		Me.VPFrame.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.VPFrame.Controls.Add(Me.Label17)
		Me.VPFrame.Controls.Add(Me.ViewPro1)
		Me.VPFrame.Controls.Add(Me.ENDVPFrameButn)
		Me.VPFrame.Location = New System.Drawing.Point(21, 680)
		Me.VPFrame.Name = "VPFrame"
		Me.VPFrame.Size = New System.Drawing.Size(971, 676)
		Me.VPFrame.TabIndex = 38
		Me.VPFrame.Visible = False
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Location = New System.Drawing.Point(24, 628)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(361, 13)
		Me.Label17.TabIndex = 2
		Me.Label17.Text = "You can SHRINK or GROW this view using LEFT/RIGHT DOUBLE-CLICK"
		'
		'ViewPro1
		'
		Me.ViewPro1.Enabled = True
		Me.ViewPro1.Location = New System.Drawing.Point(8, 13)
		Me.ViewPro1.Name = "ViewPro1"
		Me.ViewPro1.OcxState = CType(resources.GetObject("ViewPro1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.ViewPro1.Size = New System.Drawing.Size(938, 598)
		Me.ViewPro1.TabIndex = 1
		'
		'TicketOutline
		'
		Me.TicketOutline.BackColor = System.Drawing.Color.White
		Me.TicketOutline.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TicketOutline.Location = New System.Drawing.Point(33, 112)
		Me.TicketOutline.Name = "TicketOutline"
		Me.TicketOutline.Size = New System.Drawing.Size(658, 215)
		Me.TicketOutline.TabIndex = 39
		'
		'Label16
		'
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(648, 328)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(197, 30)
		Me.Label16.TabIndex = 40
		Me.Label16.Text = "Double-Left-Click to select, then RightClick to drag and move an object"
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.White
		Me.GroupBox1.Controls.Add(Me.Label18)
		Me.GroupBox1.Controls.Add(Me.txtMargLEFT)
		Me.GroupBox1.Controls.Add(Me.txtMargTOP)
		Me.GroupBox1.Controls.Add(Me.Label20)
		Me.GroupBox1.Controls.Add(Me.Label21)
		Me.GroupBox1.Location = New System.Drawing.Point(894, 341)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(115, 83)
		Me.GroupBox1.TabIndex = 41
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Print Margin"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.White
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.Location = New System.Drawing.Point(26, 57)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(67, 15)
		Me.Label18.TabIndex = 31
		Me.Label18.Text = "in inches"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'txtMargLEFT
		'
		Me.txtMargLEFT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMargLEFT.Location = New System.Drawing.Point(56, 37)
		Me.txtMargLEFT.Name = "txtMargLEFT"
		Me.txtMargLEFT.Size = New System.Drawing.Size(49, 20)
		Me.txtMargLEFT.TabIndex = 30
		Me.txtMargLEFT.TabStop = False
		Me.txtMargLEFT.Text = "0.0"
		'
		'txtMargTOP
		'
		Me.txtMargTOP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMargTOP.Location = New System.Drawing.Point(56, 15)
		Me.txtMargTOP.Name = "txtMargTOP"
		Me.txtMargTOP.Size = New System.Drawing.Size(49, 20)
		Me.txtMargTOP.TabIndex = 29
		Me.txtMargTOP.TabStop = False
		Me.txtMargTOP.Text = "0.0"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Silver
		Me.Label20.Location = New System.Drawing.Point(15, 37)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(36, 15)
		Me.Label20.TabIndex = 6
		Me.Label20.Text = "LEFT"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.Silver
		Me.Label21.Location = New System.Drawing.Point(13, 18)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(38, 13)
		Me.Label21.TabIndex = 5
		Me.Label21.Text = "TOP"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'grpIMAGE
		'
		Me.grpIMAGE.Controls.Add(Me.btnChangeIMG)
		Me.grpIMAGE.Controls.Add(Me.txtIMGHeight)
		Me.grpIMAGE.Controls.Add(Me.txtIMGWidth)
		Me.grpIMAGE.Controls.Add(Me.Label19)
		Me.grpIMAGE.Controls.Add(Me.Label22)
		Me.grpIMAGE.Location = New System.Drawing.Point(736, 154)
		Me.grpIMAGE.Name = "grpIMAGE"
		Me.grpIMAGE.Size = New System.Drawing.Size(122, 99)
		Me.grpIMAGE.TabIndex = 32
		Me.grpIMAGE.TabStop = False
		Me.grpIMAGE.Text = "Image Info"
		Me.grpIMAGE.Visible = False
		'
		'btnChangeIMG
		'
		Me.btnChangeIMG.BackColor = System.Drawing.SystemColors.Control
		Me.btnChangeIMG.Location = New System.Drawing.Point(11, 67)
		Me.btnChangeIMG.Name = "btnChangeIMG"
		Me.btnChangeIMG.Size = New System.Drawing.Size(105, 22)
		Me.btnChangeIMG.TabIndex = 34
		Me.btnChangeIMG.Text = "Change Image"
		Me.btnChangeIMG.UseVisualStyleBackColor = False
		'
		'txtIMGHeight
		'
		Me.txtIMGHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIMGHeight.Location = New System.Drawing.Point(60, 41)
		Me.txtIMGHeight.Name = "txtIMGHeight"
		Me.txtIMGHeight.Size = New System.Drawing.Size(49, 20)
		Me.txtIMGHeight.TabIndex = 33
		Me.txtIMGHeight.TabStop = False
		Me.txtIMGHeight.Text = "100"
		'
		'txtIMGWidth
		'
		Me.txtIMGWidth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIMGWidth.Location = New System.Drawing.Point(60, 19)
		Me.txtIMGWidth.Name = "txtIMGWidth"
		Me.txtIMGWidth.Size = New System.Drawing.Size(49, 20)
		Me.txtIMGWidth.TabIndex = 32
		Me.txtIMGWidth.TabStop = False
		Me.txtIMGWidth.Text = "100"
		'
		'Label19
		'
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.Location = New System.Drawing.Point(15, 47)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(42, 17)
		Me.Label19.TabIndex = 31
		Me.Label19.Text = "Height"
		'
		'Label22
		'
		Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.Location = New System.Drawing.Point(16, 25)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(38, 15)
		Me.Label22.TabIndex = 30
		Me.Label22.Text = "Width"
		'
		'PictureBox1
		'
		Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
		Me.PictureBox1.Location = New System.Drawing.Point(531, 346)
		Me.PictureBox1.Name = "PictureBox1"
		Me.PictureBox1.Size = New System.Drawing.Size(65, 52)
		Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PictureBox1.TabIndex = 42
		Me.PictureBox1.TabStop = False
		Me.PictureBox1.Visible = False
		'
		'frmTicketEditor
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(1013, 696)
		Me.ControlBox = False
		Me.Controls.Add(Me.PictureBox1)
		Me.Controls.Add(Me.grpIMAGE)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.TicketOutline)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.OneTextObject)
		Me.Controls.Add(Me.SelectShape)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.HeightText)
		Me.Controls.Add(Me.WidthText)
		Me.Controls.Add(Me.NudgeFrame)
		Me.Controls.Add(Me.CurSelFont)
		Me.Controls.Add(Me.TicketObjList)
		Me.Controls.Add(Me.DescLbl)
		Me.Controls.Add(Me.SaveAsNewButn)
		Me.Controls.Add(Me.SaveChangesBtun)
		Me.Controls.Add(Me.PrintButn)
		Me.Controls.Add(Me.ViewButn)
		Me.Controls.Add(Me.DelObjButn)
		Me.Controls.Add(Me.DelAllButn)
		Me.Controls.Add(Me.UnselectAllButn)
		Me.Controls.Add(Me.AddObjectButn)
		Me.Controls.Add(Me.ChgFontButn)
		Me.Controls.Add(Me.DelTemplateButn)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.TicketList)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.ExitButn)
		Me.Controls.Add(Me.CurSelectedText)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.Panel2)
		Me.Controls.Add(Me.VPFrame)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmTicketEditor"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "frmTicketEditor"
		Me.NudgeFrame.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.VPFrame.ResumeLayout(False)
		Me.VPFrame.PerformLayout()
		CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.grpIMAGE.ResumeLayout(False)
		Me.grpIMAGE.PerformLayout()
		CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
