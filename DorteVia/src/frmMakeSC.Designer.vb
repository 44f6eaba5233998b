Partial Class frmMakeSC
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMakeSC))
        Me.frmLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TotCap = New System.Windows.Forms.ComboBox
        Me.SeatPlanList = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SeatsLbl = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.QLbl = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.QuadButn1 = New System.Windows.Forms.Button
        Me.QuadButn2 = New System.Windows.Forms.Button
        Me.QuadButn3 = New System.Windows.Forms.Button
        Me.QuadButn4 = New System.Windows.Forms.Button
        Me.RefreshViewButn = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.SectionLbl = New System.Windows.Forms.Label
        Me.SelectedSeatLbl = New System.Windows.Forms.Label
        Me.RowIcon = New System.Windows.Forms.PictureBox
        Me.ImgMagnify = New System.Windows.Forms.PictureBox
        Me.mainPicture = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.RowScroll = New System.Windows.Forms.VScrollBar
        Me.RowLbl = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.NumbText = New System.Windows.Forms.TextBox
        Me.DoSeatsButn = New System.Windows.Forms.Button
        Me.RevertButn = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.RemoveButn = New System.Windows.Forms.Button
        Me.ADAButn = New System.Windows.Forms.Button
        Me.ObstructButn = New System.Windows.Forms.Button
        Me.BacktoSeatButn = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.CancelSelect2Butn = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.SectionList = New System.Windows.Forms.ComboBox
        Me.AssignBySelectionButn = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.CancelSelectionButn = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.KnownAsText = New System.Windows.Forms.TextBox
        Me.AssignKnownAsButn = New System.Windows.Forms.Button
        Me.ThenGoOpt1 = New System.Windows.Forms.RadioButton
        Me.ThenGoOptL = New System.Windows.Forms.RadioButton
        Me.ThenGoOptR = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.StartWithText = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.BeginL = New System.Windows.Forms.RadioButton
        Me.BeginR = New System.Windows.Forms.RadioButton
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.IncrOpt1 = New System.Windows.Forms.RadioButton
        Me.IncrOpt2 = New System.Windows.Forms.RadioButton
        Me.IncrOptX = New System.Windows.Forms.RadioButton
        Me.IncText = New System.Windows.Forms.TextBox
        Me.GOButn = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.AisleIndText = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SaveWorkButn = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.lblAction = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ASeatImg = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.RsrvdImg = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.ADAImage = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.AOImage = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.SelectedImage = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Step3Img = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Step4Img = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Step5Img = New System.Windows.Forms.PictureBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.MT_Image = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ViewLiveButn = New System.Windows.Forms.Button
        Me.ExitButn = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmLabel
        '
        Me.frmLabel.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmLabel.ForeColor = System.Drawing.Color.Red
        Me.frmLabel.Location = New System.Drawing.Point(6, 0)
        Me.frmLabel.Name = "frmLabel"
        Me.frmLabel.Size = New System.Drawing.Size(364, 27)
        Me.frmLabel.TabIndex = 0
        Me.frmLabel.Text = "Seating Plan"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(376, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Capacity:"
        '
        'TotCap
        '
        Me.TotCap.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TotCap.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotCap.Location = New System.Drawing.Point(440, 3)
        Me.TotCap.Name = "TotCap"
        Me.TotCap.Size = New System.Drawing.Size(90, 24)
        Me.TotCap.TabIndex = 2
        '
        'SeatPlanList
        '
        Me.SeatPlanList.BackColor = System.Drawing.Color.Silver
        Me.SeatPlanList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeatPlanList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeatPlanList.Location = New System.Drawing.Point(595, 3)
        Me.SeatPlanList.Name = "SeatPlanList"
        Me.SeatPlanList.Size = New System.Drawing.Size(404, 24)
        Me.SeatPlanList.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SeatsLbl)
        Me.Panel2.Location = New System.Drawing.Point(9, 29)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(199, 34)
        Me.Panel2.TabIndex = 4
        '
        'SeatsLbl
        '
        Me.SeatsLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeatsLbl.Location = New System.Drawing.Point(2, 8)
        Me.SeatsLbl.Name = "SeatsLbl"
        Me.SeatsLbl.Size = New System.Drawing.Size(195, 18)
        Me.SeatsLbl.TabIndex = 0
        Me.SeatsLbl.Text = "Seating For: 0"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.QLbl)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(212, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(93, 20)
        Me.Panel1.TabIndex = 5
        '
        'QLbl
        '
        Me.QLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QLbl.ForeColor = System.Drawing.Color.Red
        Me.QLbl.Location = New System.Drawing.Point(74, 2)
        Me.QLbl.Name = "QLbl"
        Me.QLbl.Size = New System.Drawing.Size(14, 15)
        Me.QLbl.TabIndex = 0
        Me.QLbl.Text = "1"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(5, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Quadrant"
        '
        'QuadButn1
        '
        Me.QuadButn1.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn1.Location = New System.Drawing.Point(310, 26)
        Me.QuadButn1.Name = "QuadButn1"
        Me.QuadButn1.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn1.TabIndex = 6
        Me.QuadButn1.Text = "1"
        '
        'QuadButn2
        '
        Me.QuadButn2.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn2.Location = New System.Drawing.Point(325, 26)
        Me.QuadButn2.Name = "QuadButn2"
        Me.QuadButn2.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn2.TabIndex = 7
        Me.QuadButn2.Text = "2"
        '
        'QuadButn3
        '
        Me.QuadButn3.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn3.Location = New System.Drawing.Point(310, 46)
        Me.QuadButn3.Name = "QuadButn3"
        Me.QuadButn3.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn3.TabIndex = 8
        Me.QuadButn3.Text = "3"
        '
        'QuadButn4
        '
        Me.QuadButn4.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn4.Location = New System.Drawing.Point(325, 46)
        Me.QuadButn4.Name = "QuadButn4"
        Me.QuadButn4.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn4.TabIndex = 9
        Me.QuadButn4.Text = "4"
        '
        'RefreshViewButn
        '
        Me.RefreshViewButn.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshViewButn.Location = New System.Drawing.Point(357, 35)
        Me.RefreshViewButn.Name = "RefreshViewButn"
        Me.RefreshViewButn.Size = New System.Drawing.Size(106, 25)
        Me.RefreshViewButn.TabIndex = 10
        Me.RefreshViewButn.Text = "Refresh View"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(481, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(98, 34)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(5, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "STAGE"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.SectionLbl)
        Me.GroupBox3.Controls.Add(Me.SelectedSeatLbl)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(589, 25)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 38)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seat"
        '
        'SectionLbl
        '
        Me.SectionLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionLbl.Location = New System.Drawing.Point(137, 15)
        Me.SectionLbl.Name = "SectionLbl"
        Me.SectionLbl.Size = New System.Drawing.Size(278, 17)
        Me.SectionLbl.TabIndex = 0
        '
        'SelectedSeatLbl
        '
        Me.SelectedSeatLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedSeatLbl.Location = New System.Drawing.Point(4, 16)
        Me.SelectedSeatLbl.Name = "SelectedSeatLbl"
        Me.SelectedSeatLbl.Size = New System.Drawing.Size(125, 16)
        Me.SelectedSeatLbl.TabIndex = 1
        '
        'RowIcon
        '
        Me.RowIcon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RowIcon.Image = CType(resources.GetObject("RowIcon.Image"), System.Drawing.Image)
        Me.RowIcon.Location = New System.Drawing.Point(10, 79)
        Me.RowIcon.Name = "RowIcon"
        Me.RowIcon.Size = New System.Drawing.Size(14, 16)
        Me.RowIcon.TabIndex = 13
        Me.RowIcon.TabStop = False
        '
        'ImgMagnify
        '
        Me.ImgMagnify.BackColor = System.Drawing.Color.Transparent
        Me.ImgMagnify.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgMagnify.Location = New System.Drawing.Point(47, 254)
        Me.ImgMagnify.Name = "ImgMagnify"
        Me.ImgMagnify.Size = New System.Drawing.Size(12, 14)
        Me.ImgMagnify.TabIndex = 14
        Me.ImgMagnify.TabStop = False
        '
        'mainPicture
        '
        Me.mainPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mainPicture.Location = New System.Drawing.Point(25, 65)
        Me.mainPicture.Name = "mainPicture"
        Me.mainPicture.Size = New System.Drawing.Size(981, 522)
        Me.mainPicture.TabIndex = 15
        Me.mainPicture.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(775, 531)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(35, 30)
        Me.ListBox1.TabIndex = 16
        Me.ListBox1.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Enabled = False
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 589)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(700, 105)
        Me.TabControl1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.RowScroll)
        Me.TabPage1.Controls.Add(Me.RowLbl)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.NumbText)
        Me.TabPage1.Controls.Add(Me.DoSeatsButn)
        Me.TabPage1.Controls.Add(Me.RevertButn)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(692, 78)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Step 1: Seats per Row"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.RemoveButn)
        Me.TabPage2.Controls.Add(Me.ADAButn)
        Me.TabPage2.Controls.Add(Me.ObstructButn)
        Me.TabPage2.Controls.Add(Me.BacktoSeatButn)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.CancelSelect2Butn)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(692, 78)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Step 2: Remove / ADA / Obstructed"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.SectionList)
        Me.TabPage3.Controls.Add(Me.AssignBySelectionButn)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.CancelSelectionButn)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(692, 78)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Step 3: Sections"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox4)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(692, 78)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Step 4: Seat Names"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.AisleIndText)
        Me.TabPage5.Controls.Add(Me.Button1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(692, 78)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Step 5: Aisles"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.SaveWorkButn)
        Me.TabPage6.Controls.Add(Me.Button3)
        Me.TabPage6.Controls.Add(Me.ProgressBar1)
        Me.TabPage6.Controls.Add(Me.lblAction)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(692, 78)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Save Your Work"
        '
        'RowScroll
        '
        Me.RowScroll.LargeChange = 1
        Me.RowScroll.Location = New System.Drawing.Point(6, 5)
        Me.RowScroll.Maximum = 73
        Me.RowScroll.Name = "RowScroll"
        Me.RowScroll.Size = New System.Drawing.Size(22, 66)
        Me.RowScroll.TabIndex = 0
        '
        'RowLbl
        '
        Me.RowLbl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RowLbl.Location = New System.Drawing.Point(34, 8)
        Me.RowLbl.Name = "RowLbl"
        Me.RowLbl.Size = New System.Drawing.Size(150, 20)
        Me.RowLbl.TabIndex = 1
        Me.RowLbl.Text = "Row Number: 1"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(190, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Seats in this row:"
        '
        'NumbText
        '
        Me.NumbText.Location = New System.Drawing.Point(312, 8)
        Me.NumbText.Name = "NumbText"
        Me.NumbText.Size = New System.Drawing.Size(50, 20)
        Me.NumbText.TabIndex = 3
        '
        'DoSeatsButn
        '
        Me.DoSeatsButn.Location = New System.Drawing.Point(368, 6)
        Me.DoSeatsButn.Name = "DoSeatsButn"
        Me.DoSeatsButn.Size = New System.Drawing.Size(100, 24)
        Me.DoSeatsButn.TabIndex = 4
        Me.DoSeatsButn.Text = "Set Seats"
        '
        'RevertButn
        '
        Me.RevertButn.Location = New System.Drawing.Point(478, 6)
        Me.RevertButn.Name = "RevertButn"
        Me.RevertButn.Size = New System.Drawing.Size(110, 24)
        Me.RevertButn.TabIndex = 5
        Me.RevertButn.Text = "Revert Row"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(190, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(490, 30)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Type the number of seats for the row at the row pointer, then press Enter or 'Set Seats'. 0 removes the whole row."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(6, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Select seats, then:"
        '
        'RemoveButn
        '
        Me.RemoveButn.Location = New System.Drawing.Point(140, 6)
        Me.RemoveButn.Name = "RemoveButn"
        Me.RemoveButn.Size = New System.Drawing.Size(100, 24)
        Me.RemoveButn.TabIndex = 1
        Me.RemoveButn.Text = "Remove Seats"
        '
        'ADAButn
        '
        Me.ADAButn.Location = New System.Drawing.Point(246, 6)
        Me.ADAButn.Name = "ADAButn"
        Me.ADAButn.Size = New System.Drawing.Size(100, 24)
        Me.ADAButn.TabIndex = 2
        Me.ADAButn.Text = "ADA Seats"
        '
        'ObstructButn
        '
        Me.ObstructButn.Location = New System.Drawing.Point(352, 6)
        Me.ObstructButn.Name = "ObstructButn"
        Me.ObstructButn.Size = New System.Drawing.Size(110, 24)
        Me.ObstructButn.TabIndex = 3
        Me.ObstructButn.Text = "Obstructed View"
        '
        'BacktoSeatButn
        '
        Me.BacktoSeatButn.Location = New System.Drawing.Point(468, 6)
        Me.BacktoSeatButn.Name = "BacktoSeatButn"
        Me.BacktoSeatButn.Size = New System.Drawing.Size(110, 24)
        Me.BacktoSeatButn.TabIndex = 4
        Me.BacktoSeatButn.Text = "Back to Seat"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(140, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 17)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Or"
        '
        'CancelSelect2Butn
        '
        Me.CancelSelect2Butn.Location = New System.Drawing.Point(175, 38)
        Me.CancelSelect2Butn.Name = "CancelSelect2Butn"
        Me.CancelSelect2Butn.Size = New System.Drawing.Size(120, 24)
        Me.CancelSelect2Butn.TabIndex = 6
        Me.CancelSelect2Butn.Text = "Cancel Selection"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(6, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(210, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Select seats, then pick a section:"
        '
        'SectionList
        '
        Me.SectionList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionList.Location = New System.Drawing.Point(220, 9)
        Me.SectionList.Name = "SectionList"
        Me.SectionList.Size = New System.Drawing.Size(220, 24)
        Me.SectionList.TabIndex = 1
        '
        'AssignBySelectionButn
        '
        Me.AssignBySelectionButn.Location = New System.Drawing.Point(448, 8)
        Me.AssignBySelectionButn.Name = "AssignBySelectionButn"
        Me.AssignBySelectionButn.Size = New System.Drawing.Size(110, 24)
        Me.AssignBySelectionButn.TabIndex = 2
        Me.AssignBySelectionButn.Text = "Assign Section"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(560, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(22, 17)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Or"
        '
        'CancelSelectionButn
        '
        Me.CancelSelectionButn.Location = New System.Drawing.Point(584, 8)
        Me.CancelSelectionButn.Name = "CancelSelectionButn"
        Me.CancelSelectionButn.Size = New System.Drawing.Size(105, 24)
        Me.CancelSelectionButn.TabIndex = 4
        Me.CancelSelectionButn.Text = "Cancel Selection"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.KnownAsText)
        Me.GroupBox4.Controls.Add(Me.AssignKnownAsButn)
        Me.GroupBox4.Controls.Add(Me.ThenGoOpt1)
        Me.GroupBox4.Controls.Add(Me.ThenGoOptL)
        Me.GroupBox4.Controls.Add(Me.ThenGoOptR)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(215, 76)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Name the Selected Seat(s)"
        '
        'KnownAsText
        '
        Me.KnownAsText.Location = New System.Drawing.Point(6, 18)
        Me.KnownAsText.Name = "KnownAsText"
        Me.KnownAsText.Size = New System.Drawing.Size(110, 20)
        Me.KnownAsText.TabIndex = 0
        '
        'AssignKnownAsButn
        '
        Me.AssignKnownAsButn.Location = New System.Drawing.Point(122, 16)
        Me.AssignKnownAsButn.Name = "AssignKnownAsButn"
        Me.AssignKnownAsButn.Size = New System.Drawing.Size(88, 24)
        Me.AssignKnownAsButn.TabIndex = 1
        Me.AssignKnownAsButn.Text = "Assign Name"
        '
        'ThenGoOpt1
        '
        Me.ThenGoOpt1.Checked = True
        Me.ThenGoOpt1.Location = New System.Drawing.Point(6, 48)
        Me.ThenGoOpt1.Name = "ThenGoOpt1"
        Me.ThenGoOpt1.Size = New System.Drawing.Size(50, 18)
        Me.ThenGoOpt1.TabIndex = 2
        Me.ThenGoOpt1.Text = "Stay"
        '
        'ThenGoOptL
        '
        Me.ThenGoOptL.Location = New System.Drawing.Point(60, 48)
        Me.ThenGoOptL.Name = "ThenGoOptL"
        Me.ThenGoOptL.Size = New System.Drawing.Size(70, 18)
        Me.ThenGoOptL.TabIndex = 3
        Me.ThenGoOptL.Text = "Go Left"
        '
        'ThenGoOptR
        '
        Me.ThenGoOptR.Location = New System.Drawing.Point(134, 48)
        Me.ThenGoOptR.Name = "ThenGoOptR"
        Me.ThenGoOptR.Size = New System.Drawing.Size(76, 18)
        Me.ThenGoOptR.TabIndex = 4
        Me.ThenGoOptR.Text = "Go Right"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.StartWithText)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.GOButn)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Location = New System.Drawing.Point(222, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(466, 76)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Number the Selected Seats of a Row"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 16)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Start with:"
        '
        'StartWithText
        '
        Me.StartWithText.Location = New System.Drawing.Point(70, 17)
        Me.StartWithText.Name = "StartWithText"
        Me.StartWithText.Size = New System.Drawing.Size(70, 20)
        Me.StartWithText.TabIndex = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BeginL)
        Me.GroupBox6.Controls.Add(Me.BeginR)
        Me.GroupBox6.Location = New System.Drawing.Point(148, 8)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(128, 32)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        '
        'BeginL
        '
        Me.BeginL.Checked = True
        Me.BeginL.Location = New System.Drawing.Point(4, 11)
        Me.BeginL.Name = "BeginL"
        Me.BeginL.Size = New System.Drawing.Size(58, 18)
        Me.BeginL.TabIndex = 0
        Me.BeginL.Text = "Left"
        '
        'BeginR
        '
        Me.BeginR.Location = New System.Drawing.Point(64, 11)
        Me.BeginR.Name = "BeginR"
        Me.BeginR.Size = New System.Drawing.Size(60, 18)
        Me.BeginR.TabIndex = 1
        Me.BeginR.Text = "Right"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.IncrOpt1)
        Me.GroupBox7.Controls.Add(Me.IncrOpt2)
        Me.GroupBox7.Controls.Add(Me.IncrOptX)
        Me.GroupBox7.Controls.Add(Me.IncText)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 38)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(270, 34)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        '
        'IncrOpt1
        '
        Me.IncrOpt1.Checked = True
        Me.IncrOpt1.Location = New System.Drawing.Point(4, 12)
        Me.IncrOpt1.Name = "IncrOpt1"
        Me.IncrOpt1.Size = New System.Drawing.Size(50, 18)
        Me.IncrOpt1.TabIndex = 0
        Me.IncrOpt1.Text = "+1"
        '
        'IncrOpt2
        '
        Me.IncrOpt2.Location = New System.Drawing.Point(56, 12)
        Me.IncrOpt2.Name = "IncrOpt2"
        Me.IncrOpt2.Size = New System.Drawing.Size(50, 18)
        Me.IncrOpt2.TabIndex = 1
        Me.IncrOpt2.Text = "+2"
        '
        'IncrOptX
        '
        Me.IncrOptX.Location = New System.Drawing.Point(108, 12)
        Me.IncrOptX.Name = "IncrOptX"
        Me.IncrOptX.Size = New System.Drawing.Size(36, 18)
        Me.IncrOptX.TabIndex = 2
        Me.IncrOptX.Text = "+"
        '
        'IncText
        '
        Me.IncText.Location = New System.Drawing.Point(146, 10)
        Me.IncText.Name = "IncText"
        Me.IncText.Size = New System.Drawing.Size(40, 20)
        Me.IncText.TabIndex = 3
        '
        'GOButn
        '
        Me.GOButn.Location = New System.Drawing.Point(285, 14)
        Me.GOButn.Name = "GOButn"
        Me.GOButn.Size = New System.Drawing.Size(50, 26)
        Me.GOButn.TabIndex = 4
        Me.GOButn.Text = "GO"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(285, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 24)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Cancel Selection"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label14.Location = New System.Drawing.Point(6, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(330, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Select seats, then type an Aisle Indicator (A, B, C...):"
        '
        'AisleIndText
        '
        Me.AisleIndText.Location = New System.Drawing.Point(340, 9)
        Me.AisleIndText.MaxLength = 1
        Me.AisleIndText.Name = "AisleIndText"
        Me.AisleIndText.Size = New System.Drawing.Size(30, 20)
        Me.AisleIndText.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(380, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 24)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Assign Aisle"
        '
        'SaveWorkButn
        '
        Me.SaveWorkButn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveWorkButn.Location = New System.Drawing.Point(10, 8)
        Me.SaveWorkButn.Name = "SaveWorkButn"
        Me.SaveWorkButn.Size = New System.Drawing.Size(200, 32)
        Me.SaveWorkButn.TabIndex = 0
        Me.SaveWorkButn.Text = "SAVE YOUR WORK"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(220, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(160, 32)
        Me.Button3.TabIndex = 1
        Me.Button3.Text = "Save As A New Plan"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(390, 12)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(290, 20)
        Me.ProgressBar1.TabIndex = 2
        Me.ProgressBar1.Visible = False
        '
        'lblAction
        '
        Me.lblAction.Location = New System.Drawing.Point(390, 38)
        Me.lblAction.Name = "lblAction"
        Me.lblAction.Size = New System.Drawing.Size(290, 17)
        Me.lblAction.TabIndex = 3
        Me.lblAction.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ASeatImg)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.RsrvdImg)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.ADAImage)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.AOImage)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.SelectedImage)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Step3Img)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Step4Img)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Step5Img)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.MT_Image)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(712, 589)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(198, 105)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legend"
        '
        'ASeatImg
        '
        Me.ASeatImg.Image = CType(resources.GetObject("ASeatImg.Image"), System.Drawing.Image)
        Me.ASeatImg.Location = New System.Drawing.Point(6, 16)
        Me.ASeatImg.Name = "ASeatImg"
        Me.ASeatImg.Size = New System.Drawing.Size(12, 14)
        Me.ASeatImg.TabIndex = 0
        Me.ASeatImg.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(22, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 14)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Seat"
        '
        'RsrvdImg
        '
        Me.RsrvdImg.Image = CType(resources.GetObject("RsrvdImg.Image"), System.Drawing.Image)
        Me.RsrvdImg.Location = New System.Drawing.Point(6, 33)
        Me.RsrvdImg.Name = "RsrvdImg"
        Me.RsrvdImg.Size = New System.Drawing.Size(12, 14)
        Me.RsrvdImg.TabIndex = 2
        Me.RsrvdImg.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(22, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 14)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "Removed"
        '
        'ADAImage
        '
        Me.ADAImage.Image = CType(resources.GetObject("ADAImage.Image"), System.Drawing.Image)
        Me.ADAImage.Location = New System.Drawing.Point(6, 50)
        Me.ADAImage.Name = "ADAImage"
        Me.ADAImage.Size = New System.Drawing.Size(12, 14)
        Me.ADAImage.TabIndex = 4
        Me.ADAImage.TabStop = False
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(22, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 14)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "ADA"
        '
        'AOImage
        '
        Me.AOImage.Image = CType(resources.GetObject("AOImage.Image"), System.Drawing.Image)
        Me.AOImage.Location = New System.Drawing.Point(6, 67)
        Me.AOImage.Name = "AOImage"
        Me.AOImage.Size = New System.Drawing.Size(12, 14)
        Me.AOImage.TabIndex = 6
        Me.AOImage.TabStop = False
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(22, 67)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 14)
        Me.Label17.TabIndex = 7
        Me.Label17.Text = "Obstructed"
        '
        'SelectedImage
        '
        Me.SelectedImage.Image = CType(resources.GetObject("SelectedImage.Image"), System.Drawing.Image)
        Me.SelectedImage.Location = New System.Drawing.Point(6, 84)
        Me.SelectedImage.Name = "SelectedImage"
        Me.SelectedImage.Size = New System.Drawing.Size(12, 14)
        Me.SelectedImage.TabIndex = 8
        Me.SelectedImage.TabStop = False
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(22, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 14)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "Selected"
        '
        'Step3Img
        '
        Me.Step3Img.Image = CType(resources.GetObject("Step3Img.Image"), System.Drawing.Image)
        Me.Step3Img.Location = New System.Drawing.Point(100, 16)
        Me.Step3Img.Name = "Step3Img"
        Me.Step3Img.Size = New System.Drawing.Size(12, 14)
        Me.Step3Img.TabIndex = 10
        Me.Step3Img.TabStop = False
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(116, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 14)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Section Set"
        '
        'Step4Img
        '
        Me.Step4Img.Image = CType(resources.GetObject("Step4Img.Image"), System.Drawing.Image)
        Me.Step4Img.Location = New System.Drawing.Point(100, 33)
        Me.Step4Img.Name = "Step4Img"
        Me.Step4Img.Size = New System.Drawing.Size(12, 14)
        Me.Step4Img.TabIndex = 12
        Me.Step4Img.TabStop = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(116, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(76, 14)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Named"
        '
        'Step5Img
        '
        Me.Step5Img.Image = CType(resources.GetObject("Step5Img.Image"), System.Drawing.Image)
        Me.Step5Img.Location = New System.Drawing.Point(100, 50)
        Me.Step5Img.Name = "Step5Img"
        Me.Step5Img.Size = New System.Drawing.Size(12, 14)
        Me.Step5Img.TabIndex = 14
        Me.Step5Img.TabStop = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(116, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 14)
        Me.Label21.TabIndex = 15
        Me.Label21.Text = "Aisle Set"
        '
        'MT_Image
        '
        Me.MT_Image.Image = CType(resources.GetObject("MT_Image.Image"), System.Drawing.Image)
        Me.MT_Image.Location = New System.Drawing.Point(100, 67)
        Me.MT_Image.Name = "MT_Image"
        Me.MT_Image.Size = New System.Drawing.Size(12, 14)
        Me.MT_Image.TabIndex = 16
        Me.MT_Image.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(116, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 14)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Empty (Live)"
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(917, 597)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(14, 16)
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'ViewLiveButn
        '
        Me.ViewLiveButn.BackColor = System.Drawing.SystemColors.Control
        Me.ViewLiveButn.Enabled = False
        Me.ViewLiveButn.Location = New System.Drawing.Point(915, 628)
        Me.ViewLiveButn.Name = "ViewLiveButn"
        Me.ViewLiveButn.Size = New System.Drawing.Size(87, 28)
        Me.ViewLiveButn.TabIndex = 20
        Me.ViewLiveButn.Text = "Actual"
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(915, 663)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(87, 28)
        Me.ExitButn.TabIndex = 21
        Me.ExitButn.Text = "Exit"
        '
        'frmMakeSC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.Controls.Add(Me.frmLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TotCap)
        Me.Controls.Add(Me.SeatPlanList)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.QuadButn1)
        Me.Controls.Add(Me.QuadButn2)
        Me.Controls.Add(Me.QuadButn3)
        Me.Controls.Add(Me.QuadButn4)
        Me.Controls.Add(Me.RefreshViewButn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.RowIcon)
        Me.Controls.Add(Me.ImgMagnify)
        Me.Controls.Add(Me.mainPicture)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.ViewLiveButn)
        Me.Controls.Add(Me.ExitButn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMakeSC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmMakeSC"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ViewLiveButn As System.Windows.Forms.Button
    Friend WithEvents DoSeatsButn As System.Windows.Forms.Button
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents SaveWorkButn As System.Windows.Forms.Button
    Friend WithEvents NumbText As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents RevertButn As System.Windows.Forms.Button
    Friend WithEvents SeatsLbl As System.Windows.Forms.Label
    Friend WithEvents RowLbl As System.Windows.Forms.Label
    Friend WithEvents RowScroll As System.Windows.Forms.VScrollBar
    Friend WithEvents RemoveButn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BacktoSeatButn As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ADAButn As System.Windows.Forms.Button
    Friend WithEvents ObstructButn As System.Windows.Forms.Button
    Friend WithEvents SectionList As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CancelSelect2Butn As System.Windows.Forms.Button
    Friend WithEvents AisleIndText As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents SeatPlanList As System.Windows.Forms.ComboBox
    Friend WithEvents RsrvdImg As System.Windows.Forms.PictureBox
    Friend WithEvents frmLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents AssignKnownAsButn As System.Windows.Forms.Button
    Friend WithEvents KnownAsText As System.Windows.Forms.TextBox
    Friend WithEvents ThenGoOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents ThenGoOptL As System.Windows.Forms.RadioButton
    Friend WithEvents ThenGoOptR As System.Windows.Forms.RadioButton
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents StartWithText As System.Windows.Forms.TextBox
    Friend WithEvents IncrOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents IncrOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents IncrOptX As System.Windows.Forms.RadioButton
    Friend WithEvents IncText As System.Windows.Forms.TextBox
    Friend WithEvents BeginL As System.Windows.Forms.RadioButton
    Friend WithEvents BeginR As System.Windows.Forms.RadioButton
    Friend WithEvents GOButn As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents MT_Image As System.Windows.Forms.PictureBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
