<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignPR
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAssignPR))
        Me.ExitButn = New System.Windows.Forms.Button
        Me.ShowNamesList = New System.Windows.Forms.ComboBox
        Me.formLbl = New System.Windows.Forms.Label
        Me.frmHeadLbl = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PrModelLbl = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.QLbl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.QuadButn1 = New System.Windows.Forms.Button
        Me.QuadButn2 = New System.Windows.Forms.Button
        Me.QuadButn3 = New System.Windows.Forms.Button
        Me.QuadButn4 = New System.Windows.Forms.Button
        Me.RefreshViewButn = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.SectionLbl = New System.Windows.Forms.Label
        Me.SelectedSeatLbl = New System.Windows.Forms.Label
        Me.RowIcon = New System.Windows.Forms.PictureBox
        Me.ImgMagnify = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PrModelList = New System.Windows.Forms.ComboBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PBL = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SelectedImage = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.AOImage = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ADAImage = New System.Windows.Forms.PictureBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.HilightSectionButn = New System.Windows.Forms.Button
        Me.SectionList = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.RowLbl = New System.Windows.Forms.Label
        Me.RowScroll = New System.Windows.Forms.VScrollBar
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.CancelSelectionButn = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.AssignBySelectionButn = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GoButn = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.AssignByShowList = New System.Windows.Forms.ComboBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.SaveWorkButn = New System.Windows.Forms.Button
        Me.mainPicture = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(915, 663)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(87, 28)
        Me.ExitButn.TabIndex = 0
        Me.ExitButn.Text = "Exit"
        '
        'ShowNamesList
        '
        Me.ShowNamesList.BackColor = System.Drawing.Color.Silver
        Me.ShowNamesList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShowNamesList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowNamesList.ForeColor = System.Drawing.Color.FromArgb(128, 255, 128)
        Me.ShowNamesList.Location = New System.Drawing.Point(595, 3)
        Me.ShowNamesList.Name = "ShowNamesList"
        Me.ShowNamesList.Size = New System.Drawing.Size(404, 24)
        Me.ShowNamesList.TabIndex = 8
        '
        'formLbl
        '
        Me.formLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.formLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.formLbl.ForeColor = System.Drawing.Color.Blue
        Me.formLbl.Location = New System.Drawing.Point(368, 3)
        Me.formLbl.Name = "formLbl"
        Me.formLbl.Size = New System.Drawing.Size(129, 24)
        Me.formLbl.TabIndex = 7
        Me.formLbl.Text = "NON-PACKAGE"
        Me.formLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmHeadLbl
        '
        Me.frmHeadLbl.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmHeadLbl.ForeColor = System.Drawing.Color.Red
        Me.frmHeadLbl.Location = New System.Drawing.Point(6, 0)
        Me.frmHeadLbl.Name = "frmHeadLbl"
        Me.frmHeadLbl.Size = New System.Drawing.Size(364, 27)
        Me.frmHeadLbl.TabIndex = 6
        Me.frmHeadLbl.Text = "Assign Pricing Models To Seats"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PrModelLbl)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(199, 38)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Price Model for Selected Seat"
        '
        'PrModelLbl
        '
        Me.PrModelLbl.BackColor = System.Drawing.SystemColors.Control
        Me.PrModelLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrModelLbl.Location = New System.Drawing.Point(1, 18)
        Me.PrModelLbl.Name = "PrModelLbl"
        Me.PrModelLbl.Size = New System.Drawing.Size(196, 18)
        Me.PrModelLbl.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.QLbl)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(212, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(93, 20)
        Me.Panel1.TabIndex = 10
        '
        'QLbl
        '
        Me.QLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QLbl.ForeColor = System.Drawing.Color.Red
        Me.QLbl.Location = New System.Drawing.Point(74, 2)
        Me.QLbl.Name = "QLbl"
        Me.QLbl.Size = New System.Drawing.Size(14, 15)
        Me.QLbl.TabIndex = 1
        Me.QLbl.Text = "1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(5, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Quadrant"
        '
        'QuadButn1
        '
        Me.QuadButn1.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn1.Location = New System.Drawing.Point(310, 26)
        Me.QuadButn1.Name = "QuadButn1"
        Me.QuadButn1.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn1.TabIndex = 11
        Me.QuadButn1.Text = "1"
        '
        'QuadButn2
        '
        Me.QuadButn2.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn2.Location = New System.Drawing.Point(325, 26)
        Me.QuadButn2.Name = "QuadButn2"
        Me.QuadButn2.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn2.TabIndex = 12
        Me.QuadButn2.Text = "2"
        '
        'QuadButn3
        '
        Me.QuadButn3.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn3.Location = New System.Drawing.Point(310, 46)
        Me.QuadButn3.Name = "QuadButn3"
        Me.QuadButn3.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn3.TabIndex = 13
        Me.QuadButn3.Text = "3"
        '
        'QuadButn4
        '
        Me.QuadButn4.BackColor = System.Drawing.SystemColors.Control
        Me.QuadButn4.Location = New System.Drawing.Point(325, 46)
        Me.QuadButn4.Name = "QuadButn4"
        Me.QuadButn4.Size = New System.Drawing.Size(12, 18)
        Me.QuadButn4.TabIndex = 14
        Me.QuadButn4.Text = "4"
        '
        'RefreshViewButn
        '
        Me.RefreshViewButn.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshViewButn.Location = New System.Drawing.Point(357, 35)
        Me.RefreshViewButn.Name = "RefreshViewButn"
        Me.RefreshViewButn.Size = New System.Drawing.Size(106, 25)
        Me.RefreshViewButn.TabIndex = 15
        Me.RefreshViewButn.Text = "Refresh View"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(481, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(98, 34)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(5, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "STAGE"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.SectionLbl)
        Me.GroupBox3.Controls.Add(Me.SelectedSeatLbl)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(589, 25)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(418, 38)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Seat"
        '
        'SectionLbl
        '
        Me.SectionLbl.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionLbl.Location = New System.Drawing.Point(137, 15)
        Me.SectionLbl.Name = "SectionLbl"
        Me.SectionLbl.Size = New System.Drawing.Size(278, 17)
        Me.SectionLbl.TabIndex = 1
        Me.SectionLbl.Text = "Label3"
        '
        'SelectedSeatLbl
        '
        Me.SelectedSeatLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedSeatLbl.Location = New System.Drawing.Point(4, 16)
        Me.SelectedSeatLbl.Name = "SelectedSeatLbl"
        Me.SelectedSeatLbl.Size = New System.Drawing.Size(125, 16)
        Me.SelectedSeatLbl.TabIndex = 0
        Me.SelectedSeatLbl.Text = "SelectedSeatLbl"
        '
        'RowIcon
        '
        Me.RowIcon.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RowIcon.Image = CType(resources.GetObject("RowIcon.Image"), System.Drawing.Image)
        Me.RowIcon.Location = New System.Drawing.Point(10, 95)
        Me.RowIcon.Name = "RowIcon"
        Me.RowIcon.Size = New System.Drawing.Size(14, 16)
        Me.RowIcon.TabIndex = 18
        Me.RowIcon.TabStop = False
        '
        'ImgMagnify
        '
        Me.ImgMagnify.BackColor = System.Drawing.Color.Transparent
        Me.ImgMagnify.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgMagnify.Location = New System.Drawing.Point(47, 254)
        Me.ImgMagnify.Name = "ImgMagnify"
        Me.ImgMagnify.Size = New System.Drawing.Size(12, 14)
        Me.ImgMagnify.TabIndex = 19
        Me.ImgMagnify.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PrModelList)
        Me.GroupBox4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(6, 587)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1001, 38)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Pricing Models"
        '
        'PrModelList
        '
        Me.PrModelList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrModelList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrModelList.Location = New System.Drawing.Point(8, 14)
        Me.PrModelList.Name = "PrModelList"
        Me.PrModelList.Size = New System.Drawing.Size(984, 22)
        Me.PrModelList.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(934, 631)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(14, 16)
        Me.PictureBox3.TabIndex = 21
        Me.PictureBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(954, 627)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 29)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Row Select"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PBL)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(779, 624)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(150, 32)
        Me.GroupBox5.TabIndex = 23
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Pricing Models Legend"
        '
        'PBL
        '
        Me.PBL.Image = CType(resources.GetObject("PBL.Image"), System.Drawing.Image)
        Me.PBL.Location = New System.Drawing.Point(3, 14)
        Me.PBL.Name = "PBL"
        Me.PBL.Size = New System.Drawing.Size(10, 12)
        Me.PBL.TabIndex = 0
        Me.PBL.TabStop = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(796, 655)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 14)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Selected"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SelectedImage
        '
        Me.SelectedImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SelectedImage.Image = CType(resources.GetObject("SelectedImage.Image"), System.Drawing.Image)
        Me.SelectedImage.Location = New System.Drawing.Point(783, 655)
        Me.SelectedImage.Name = "SelectedImage"
        Me.SelectedImage.Size = New System.Drawing.Size(12, 14)
        Me.SelectedImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.SelectedImage.TabIndex = 24
        Me.SelectedImage.TabStop = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(818, 672)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 14)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Obstructed"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AOImage
        '
        Me.AOImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AOImage.Image = CType(resources.GetObject("AOImage.Image"), System.Drawing.Image)
        Me.AOImage.Location = New System.Drawing.Point(806, 672)
        Me.AOImage.Name = "AOImage"
        Me.AOImage.Size = New System.Drawing.Size(14, 16)
        Me.AOImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.AOImage.TabIndex = 26
        Me.AOImage.TabStop = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(876, 655)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "ADA"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ADAImage
        '
        Me.ADAImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ADAImage.Image = CType(resources.GetObject("ADAImage.Image"), System.Drawing.Image)
        Me.ADAImage.Location = New System.Drawing.Point(863, 655)
        Me.ADAImage.Name = "ADAImage"
        Me.ADAImage.Size = New System.Drawing.Size(14, 16)
        Me.ADAImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.ADAImage.TabIndex = 28
        Me.ADAImage.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(8, 625)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(767, 72)
        Me.TabControl1.TabIndex = 30
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.HilightSectionButn)
        Me.TabPage1.Controls.Add(Me.SectionList)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(759, 45)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Assign by Section"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(529, 24)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(139, 21)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "Cancel Selection"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(529, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(139, 21)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Assign Price Model"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(485, 25)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 17)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Or"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(484, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 17)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Then"
        '
        'HilightSectionButn
        '
        Me.HilightSectionButn.Location = New System.Drawing.Point(359, 14)
        Me.HilightSectionButn.Name = "HilightSectionButn"
        Me.HilightSectionButn.Size = New System.Drawing.Size(96, 20)
        Me.HilightSectionButn.TabIndex = 2
        Me.HilightSectionButn.Text = "Select Section"
        '
        'SectionList
        '
        Me.SectionList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionList.Location = New System.Drawing.Point(200, 12)
        Me.SectionList.Name = "SectionList"
        Me.SectionList.Size = New System.Drawing.Size(152, 24)
        Me.SectionList.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(6, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(193, 17)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Select A Section From The List"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button4)
        Me.TabPage2.Controls.Add(Me.Button3)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.RowLbl)
        Me.TabPage2.Controls.Add(Me.RowScroll)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(759, 45)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Assign by Row"
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(601, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(142, 24)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "Revert Row to DEFAULT"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(471, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(115, 24)
        Me.Button3.TabIndex = 6
        Me.Button3.Text = "Assign Row"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(132, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 17)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Find and Assign By ROW:"
        '
        'RowLbl
        '
        Me.RowLbl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RowLbl.Location = New System.Drawing.Point(327, 13)
        Me.RowLbl.Name = "RowLbl"
        Me.RowLbl.Size = New System.Drawing.Size(160, 20)
        Me.RowLbl.TabIndex = 1
        Me.RowLbl.Text = "Row Number: 1"
        '
        'RowScroll
        '
        Me.RowScroll.LargeChange = 1
        Me.RowScroll.Location = New System.Drawing.Point(297, 5)
        Me.RowScroll.Name = "RowScroll"
        Me.RowScroll.Size = New System.Drawing.Size(22, 33)
        Me.RowScroll.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CancelSelectionButn)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.AssignBySelectionButn)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(759, 45)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Assign by Selection"
        '
        'CancelSelectionButn
        '
        Me.CancelSelectionButn.Location = New System.Drawing.Point(446, 12)
        Me.CancelSelectionButn.Name = "CancelSelectionButn"
        Me.CancelSelectionButn.Size = New System.Drawing.Size(115, 24)
        Me.CancelSelectionButn.TabIndex = 9
        Me.CancelSelectionButn.Text = "Cancel Selection"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(409, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 17)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Or"
        '
        'AssignBySelectionButn
        '
        Me.AssignBySelectionButn.Location = New System.Drawing.Point(277, 13)
        Me.AssignBySelectionButn.Name = "AssignBySelectionButn"
        Me.AssignBySelectionButn.Size = New System.Drawing.Size(115, 24)
        Me.AssignBySelectionButn.TabIndex = 7
        Me.AssignBySelectionButn.Text = "Assign Price Model"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(91, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(179, 17)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Select Seats Manually, Then:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GoButn)
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.AssignByShowList)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(759, 45)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Assign by Similar Show"
        '
        'GoButn
        '
        Me.GoButn.Location = New System.Drawing.Point(650, 11)
        Me.GoButn.Name = "GoButn"
        Me.GoButn.Size = New System.Drawing.Size(54, 26)
        Me.GoButn.TabIndex = 3
        Me.GoButn.Text = "GO"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(16, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(236, 17)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Use the same Price Model Pattern as:"
        '
        'AssignByShowList
        '
        Me.AssignByShowList.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.AssignByShowList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AssignByShowList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AssignByShowList.ForeColor = System.Drawing.Color.FromArgb(192, 255, 192)
        Me.AssignByShowList.Location = New System.Drawing.Point(252, 13)
        Me.AssignByShowList.Name = "AssignByShowList"
        Me.AssignByShowList.Size = New System.Drawing.Size(369, 24)
        Me.AssignByShowList.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.SaveWorkButn)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(759, 45)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Save Your Work"
        '
        'SaveWorkButn
        '
        Me.SaveWorkButn.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveWorkButn.Location = New System.Drawing.Point(259, 8)
        Me.SaveWorkButn.Name = "SaveWorkButn"
        Me.SaveWorkButn.Size = New System.Drawing.Size(277, 32)
        Me.SaveWorkButn.TabIndex = 0
        Me.SaveWorkButn.Text = "SAVE YOUR WORK"
        '
        'mainPicture
        '
        Me.mainPicture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mainPicture.Location = New System.Drawing.Point(25, 65)
        Me.mainPicture.Name = "mainPicture"
        Me.mainPicture.Size = New System.Drawing.Size(981, 526)
        Me.mainPicture.TabIndex = 31
        Me.mainPicture.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(775, 531)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(35, 30)
        Me.ListBox1.TabIndex = 32
        Me.ListBox1.Visible = False
        '
        'frmAssignPR
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.ImgMagnify)
        Me.Controls.Add(Me.mainPicture)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ADAImage)
        Me.Controls.Add(Me.AOImage)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SelectedImage)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.RowIcon)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.RefreshViewButn)
        Me.Controls.Add(Me.QuadButn4)
        Me.Controls.Add(Me.QuadButn3)
        Me.Controls.Add(Me.QuadButn2)
        Me.Controls.Add(Me.QuadButn1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ShowNamesList)
        Me.Controls.Add(Me.formLbl)
        Me.Controls.Add(Me.frmHeadLbl)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAssignPR"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmAssignPR"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents ShowNamesList As System.Windows.Forms.ComboBox
    Friend WithEvents formLbl As System.Windows.Forms.Label
    Friend WithEvents frmHeadLbl As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrModelLbl As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents QLbl As System.Windows.Forms.Label
    Friend WithEvents QuadButn1 As System.Windows.Forms.Button
    Friend WithEvents QuadButn2 As System.Windows.Forms.Button
    Friend WithEvents QuadButn3 As System.Windows.Forms.Button
    Friend WithEvents QuadButn4 As System.Windows.Forms.Button
    Friend WithEvents RefreshViewButn As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents SelectedSeatLbl As System.Windows.Forms.Label
    Friend WithEvents SectionLbl As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PrModelList As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PBL As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SectionList As System.Windows.Forms.ComboBox
    Friend WithEvents HilightSectionButn As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents SaveWorkButn As System.Windows.Forms.Button
    Friend WithEvents AssignByShowList As System.Windows.Forms.ComboBox
    Friend WithEvents RowIcon As System.Windows.Forms.PictureBox
    Friend WithEvents RowScroll As System.Windows.Forms.VScrollBar
    Friend WithEvents RowLbl As System.Windows.Forms.Label
    Friend WithEvents ImgMagnify As System.Windows.Forms.PictureBox
    Friend WithEvents ADAImage As System.Windows.Forms.PictureBox
    Friend WithEvents AOImage As System.Windows.Forms.PictureBox
    Friend WithEvents mainPicture As System.Windows.Forms.PictureBox
    Friend WithEvents SelectedImage As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents AssignBySelectionButn As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CancelSelectionButn As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GoButn As System.Windows.Forms.Button
End Class
