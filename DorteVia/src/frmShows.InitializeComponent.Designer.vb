Partial Class frmShows
    Inherits System.Windows.Forms.Form

    'NOTE:  The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShows))
        Me.ExitButn = New System.Windows.Forms.Button()
        Me.frmHeadLbl = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ViewPro1 = New AxVIEWPR32Lib.AxViewPro()
        Me.txtIntDispL2 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtIntDispL1 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.UpdateShowButn = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.RemoveShowButn = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.proofButn = New System.Windows.Forms.Button()
        Me.SSTFExampleButn = New System.Windows.Forms.Button()
        Me.ShowNameExampleButn = New System.Windows.Forms.Button()
        Me.AlwaysOptionD = New System.Windows.Forms.RadioButton()
        Me.AlwaysOptionE = New System.Windows.Forms.RadioButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.SSTF4 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SSTF3 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.SSTF2 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.SSTF1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TicketTemplate = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GoOnSaleText = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TicketNameText = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShowList = New System.Windows.Forms.ComboBox()
        Me.SeatPlanList = New System.Windows.Forms.ComboBox()
        Me.AddFrame = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.AddShowButn = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.AddNewShowtextBox = New System.Windows.Forms.TextBox()
        Me.NewShowFrame = New System.Windows.Forms.Panel()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.AssignPrModelButn = New System.Windows.Forms.Button()
        Me.AssignPricesButn = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.PerfList = New System.Windows.Forms.ListBox()
        Me.MODGAChk = New System.Windows.Forms.CheckBox()
        Me.ADDGAChk = New System.Windows.Forms.CheckBox()
        Me.RemovePerfButn = New System.Windows.Forms.Button()
        Me.UpdatePerfButn = New System.Windows.Forms.Button()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.PerfTimeMod = New System.Windows.Forms.ComboBox()
        Me.PerfTimeAdd = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.PerfDateMod = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PerfDateAdd = New System.Windows.Forms.TextBox()
        Me.AddPerfButn = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtShowGroup3 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txtShowGroup2 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtShowGroup1 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddFrame.SuspendLayout()
        Me.NewShowFrame.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(921, 653)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(82, 32)
        Me.ExitButn.TabIndex = 1
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'frmHeadLbl
        '
        Me.frmHeadLbl.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmHeadLbl.ForeColor = System.Drawing.Color.Red
        Me.frmHeadLbl.Location = New System.Drawing.Point(7, 2)
        Me.frmHeadLbl.Name = "frmHeadLbl"
        Me.frmHeadLbl.Size = New System.Drawing.Size(472, 27)
        Me.frmHeadLbl.TabIndex = 2
        Me.frmHeadLbl.Text = "Remove / Modify SHOWS"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.ViewPro1)
        Me.GroupBox1.Controls.Add(Me.txtIntDispL2)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.txtIntDispL1)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.UpdateShowButn)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.RemoveShowButn)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.proofButn)
        Me.GroupBox1.Controls.Add(Me.SSTFExampleButn)
        Me.GroupBox1.Controls.Add(Me.ShowNameExampleButn)
        Me.GroupBox1.Controls.Add(Me.AlwaysOptionD)
        Me.GroupBox1.Controls.Add(Me.AlwaysOptionE)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.SSTF4)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.SSTF3)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.SSTF2)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.SSTF1)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.TicketTemplate)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.GoOnSaleText)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.TicketNameText)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ShowList)
        Me.GroupBox1.Controls.Add(Me.SeatPlanList)
        Me.GroupBox1.Controls.Add(Me.AddFrame)
        Me.GroupBox1.Controls.Add(Me.AddNewShowtextBox)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(992, 305)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "The Shows"
        '
        'ViewPro1
        '
        Me.ViewPro1.Enabled = True
        Me.ViewPro1.Location = New System.Drawing.Point(922, 34)
        Me.ViewPro1.Name = "ViewPro1"
        Me.ViewPro1.OcxState = CType(resources.GetObject("ViewPro1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ViewPro1.Size = New System.Drawing.Size(46, 34)
        Me.ViewPro1.TabIndex = 53
        Me.ViewPro1.Visible = False
        '
        'txtIntDispL2
        '
        Me.txtIntDispL2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntDispL2.Location = New System.Drawing.Point(688, 277)
        Me.txtIntDispL2.MaxLength = 50
        Me.txtIntDispL2.Name = "txtIntDispL2"
        Me.txtIntDispL2.Size = New System.Drawing.Size(265, 22)
        Me.txtIntDispL2.TabIndex = 49
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label53.Location = New System.Drawing.Point(666, 281)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(15, 14)
        Me.Label53.TabIndex = 51
        Me.Label53.Text = "2:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(497, 277)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(70, 19)
        Me.Button1.TabIndex = 52
        Me.Button1.TabStop = False
        Me.Button1.Text = "example"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtIntDispL1
        '
        Me.txtIntDispL1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIntDispL1.Location = New System.Drawing.Point(688, 255)
        Me.txtIntDispL1.MaxLength = 50
        Me.txtIntDispL1.Name = "txtIntDispL1"
        Me.txtIntDispL1.Size = New System.Drawing.Size(265, 22)
        Me.txtIntDispL1.TabIndex = 48
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(501, 260)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(168, 14)
        Me.Label50.TabIndex = 47
        Me.Label50.Text = "Internet Sales Display Line: "
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(666, 259)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(15, 14)
        Me.Label54.TabIndex = 50
        Me.Label54.Text = "1:"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Blue
        Me.Label49.Location = New System.Drawing.Point(481, 260)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(23, 14)
        Me.Label49.TabIndex = 46
        Me.Label49.Text = "(8)"
        '
        'UpdateShowButn
        '
        Me.UpdateShowButn.Location = New System.Drawing.Point(341, 270)
        Me.UpdateShowButn.Name = "UpdateShowButn"
        Me.UpdateShowButn.Size = New System.Drawing.Size(70, 31)
        Me.UpdateShowButn.TabIndex = 45
        Me.UpdateShowButn.Text = "UPDATE"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(39, 260)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(299, 37)
        Me.Label37.TabIndex = 44
        Me.Label37.Text = "Select The Show,  Modify The Info As You Desire, Then Hit:"
        '
        'RemoveShowButn
        '
        Me.RemoveShowButn.Location = New System.Drawing.Point(341, 193)
        Me.RemoveShowButn.Name = "RemoveShowButn"
        Me.RemoveShowButn.Size = New System.Drawing.Size(70, 31)
        Me.RemoveShowButn.TabIndex = 43
        Me.RemoveShowButn.Text = "REMOVE"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(39, 208)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(309, 14)
        Me.Label36.TabIndex = 42
        Me.Label36.Text = "Select The Show Name In The Box Above, Then Hit:"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(19, 241)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(118, 14)
        Me.Label35.TabIndex = 41
        Me.Label35.Text = "MODIFY A SHOW"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(17, 190)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(118, 14)
        Me.Label34.TabIndex = 40
        Me.Label34.Text = "REMOVE A SHOW"
        '
        'proofButn
        '
        Me.proofButn.Location = New System.Drawing.Point(836, 68)
        Me.proofButn.Name = "proofButn"
        Me.proofButn.Size = New System.Drawing.Size(70, 23)
        Me.proofButn.TabIndex = 39
        Me.proofButn.TabStop = False
        Me.proofButn.Text = "proof"
        Me.proofButn.Visible = False
        '
        'SSTFExampleButn
        '
        Me.SSTFExampleButn.Location = New System.Drawing.Point(660, 145)
        Me.SSTFExampleButn.Name = "SSTFExampleButn"
        Me.SSTFExampleButn.Size = New System.Drawing.Size(70, 19)
        Me.SSTFExampleButn.TabIndex = 38
        Me.SSTFExampleButn.TabStop = False
        Me.SSTFExampleButn.Text = "example"
        Me.SSTFExampleButn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ShowNameExampleButn
        '
        Me.ShowNameExampleButn.Location = New System.Drawing.Point(836, 30)
        Me.ShowNameExampleButn.Name = "ShowNameExampleButn"
        Me.ShowNameExampleButn.Size = New System.Drawing.Size(70, 23)
        Me.ShowNameExampleButn.TabIndex = 37
        Me.ShowNameExampleButn.TabStop = False
        Me.ShowNameExampleButn.Text = "example"
        '
        'AlwaysOptionD
        '
        Me.AlwaysOptionD.Location = New System.Drawing.Point(764, 229)
        Me.AlwaysOptionD.Name = "AlwaysOptionD"
        Me.AlwaysOptionD.Size = New System.Drawing.Size(80, 16)
        Me.AlwaysOptionD.TabIndex = 36
        Me.AlwaysOptionD.Text = "DISABLED"
        '
        'AlwaysOptionE
        '
        Me.AlwaysOptionE.Checked = True
        Me.AlwaysOptionE.Location = New System.Drawing.Point(688, 229)
        Me.AlwaysOptionE.Name = "AlwaysOptionE"
        Me.AlwaysOptionE.Size = New System.Drawing.Size(80, 16)
        Me.AlwaysOptionE.TabIndex = 35
        Me.AlwaysOptionE.TabStop = True
        Me.AlwaysOptionE.Text = "ENABLED"
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(501, 228)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(192, 14)
        Me.Label33.TabIndex = 34
        Me.Label33.Text = "ALWAYS FEE For This Show Is "
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(755, 201)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 14)
        Me.Label32.TabIndex = 33
        Me.Label32.Text = "Enter as MM/DD/YY"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(501, 200)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(167, 14)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "This Show Will Go-On-Sale"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(835, 172)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(15, 14)
        Me.Label30.TabIndex = 31
        Me.Label30.Text = "4:"
        '
        'SSTF4
        '
        Me.SSTF4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF4.Location = New System.Drawing.Point(856, 168)
        Me.SSTF4.MaxLength = 50
        Me.SSTF4.Name = "SSTF4"
        Me.SSTF4.Size = New System.Drawing.Size(82, 22)
        Me.SSTF4.TabIndex = 8
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(720, 172)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(15, 14)
        Me.Label29.TabIndex = 29
        Me.Label29.Text = "3:"
        '
        'SSTF3
        '
        Me.SSTF3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF3.Location = New System.Drawing.Point(741, 168)
        Me.SSTF3.MaxLength = 50
        Me.SSTF3.Name = "SSTF3"
        Me.SSTF3.Size = New System.Drawing.Size(82, 22)
        Me.SSTF3.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(605, 172)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 14)
        Me.Label28.TabIndex = 27
        Me.Label28.Text = "2:"
        '
        'SSTF2
        '
        Me.SSTF2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF2.Location = New System.Drawing.Point(626, 168)
        Me.SSTF2.MaxLength = 50
        Me.SSTF2.Name = "SSTF2"
        Me.SSTF2.Size = New System.Drawing.Size(82, 22)
        Me.SSTF2.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(492, 172)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(15, 14)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "1:"
        '
        'SSTF1
        '
        Me.SSTF1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF1.Location = New System.Drawing.Point(514, 168)
        Me.SSTF1.MaxLength = 50
        Me.SSTF1.Name = "SSTF1"
        Me.SSTF1.Size = New System.Drawing.Size(82, 22)
        Me.SSTF1.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(501, 149)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(313, 14)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Show-Specific Text Fields"
        '
        'TicketTemplate
        '
        Me.TicketTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TicketTemplate.Location = New System.Drawing.Point(514, 70)
        Me.TicketTemplate.Name = "TicketTemplate"
        Me.TicketTemplate.Size = New System.Drawing.Size(305, 22)
        Me.TicketTemplate.TabIndex = 3
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(501, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(313, 14)
        Me.Label25.TabIndex = 21
        Me.Label25.Text = "Seating Plan Associated With This Show"
        '
        'GoOnSaleText
        '
        Me.GoOnSaleText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GoOnSaleText.Location = New System.Drawing.Point(674, 198)
        Me.GoOnSaleText.Name = "GoOnSaleText"
        Me.GoOnSaleText.Size = New System.Drawing.Size(75, 22)
        Me.GoOnSaleText.TabIndex = 9
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(501, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(313, 14)
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Ticket Template To Use With This Show"
        '
        'TicketNameText
        '
        Me.TicketNameText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TicketNameText.Location = New System.Drawing.Point(514, 30)
        Me.TicketNameText.MaxLength = 50
        Me.TicketNameText.Name = "TicketNameText"
        Me.TicketNameText.Size = New System.Drawing.Size(307, 22)
        Me.TicketNameText.TabIndex = 2
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(501, 14)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(313, 14)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "The Show's Name As It Will Appear On The Ticket.."
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(481, 227)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(23, 14)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "(7)"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(481, 199)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 14)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "(6)"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(481, 149)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 14)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "(5)"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(481, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 14)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "(4)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(481, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 14)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "(3)"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(481, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 14)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "(2)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(1, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(28, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "(1)"
        '
        'ShowList
        '
        Me.ShowList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShowList.Location = New System.Drawing.Point(30, 19)
        Me.ShowList.MaxLength = 50
        Me.ShowList.Name = "ShowList"
        Me.ShowList.Size = New System.Drawing.Size(291, 22)
        Me.ShowList.TabIndex = 0
        '
        'SeatPlanList
        '
        Me.SeatPlanList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeatPlanList.Location = New System.Drawing.Point(514, 115)
        Me.SeatPlanList.Name = "SeatPlanList"
        Me.SeatPlanList.Size = New System.Drawing.Size(305, 22)
        Me.SeatPlanList.TabIndex = 4
        '
        'AddFrame
        '
        Me.AddFrame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.AddFrame.Controls.Add(Me.Label60)
        Me.AddFrame.Controls.Add(Me.Label61)
        Me.AddFrame.Controls.Add(Me.AddShowButn)
        Me.AddFrame.Controls.Add(Me.Label22)
        Me.AddFrame.Controls.Add(Me.Label21)
        Me.AddFrame.Controls.Add(Me.Label20)
        Me.AddFrame.Controls.Add(Me.Label19)
        Me.AddFrame.Controls.Add(Me.Label18)
        Me.AddFrame.Controls.Add(Me.Label17)
        Me.AddFrame.Controls.Add(Me.Label16)
        Me.AddFrame.Controls.Add(Me.Label9)
        Me.AddFrame.Controls.Add(Me.Label8)
        Me.AddFrame.Controls.Add(Me.Label7)
        Me.AddFrame.Controls.Add(Me.Label6)
        Me.AddFrame.Controls.Add(Me.Label5)
        Me.AddFrame.Controls.Add(Me.Label4)
        Me.AddFrame.Controls.Add(Me.Label3)
        Me.AddFrame.Controls.Add(Me.Label1)
        Me.AddFrame.Location = New System.Drawing.Point(15, 49)
        Me.AddFrame.Name = "AddFrame"
        Me.AddFrame.Size = New System.Drawing.Size(460, 125)
        Me.AddFrame.TabIndex = 0
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(26, 97)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(276, 17)
        Me.Label60.TabIndex = 20
        Me.Label60.Text = "Add any Internet particulars...         Then Press"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.Blue
        Me.Label61.Location = New System.Drawing.Point(2, 97)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(23, 14)
        Me.Label61.TabIndex = 19
        Me.Label61.Text = "(8)"
        '
        'AddShowButn
        '
        Me.AddShowButn.Location = New System.Drawing.Point(311, 89)
        Me.AddShowButn.Name = "AddShowButn"
        Me.AddShowButn.Size = New System.Drawing.Size(70, 31)
        Me.AddShowButn.TabIndex = 18
        Me.AddShowButn.Text = "ADD"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(27, 76)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(182, 14)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "Enable or Disable ALWAYS FEE ... Then Press"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(231, 57)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(225, 14)
        Me.Label21.TabIndex = 16
        Me.Label21.Text = "Enter Date When Show 'Goes-On-Sale'"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(26, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(180, 14)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "Add Show-Specific Text Fields"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(231, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(131, 14)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "Select A Seating Plan"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(26, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(159, 14)
        Me.Label18.TabIndex = 13
        Me.Label18.Text = "Choose A Ticket Template"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(310, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 14)
        Me.Label17.TabIndex = 12
        Me.Label17.Text = "Select Ticket Face"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(27, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(249, 19)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Enter A New Show Name In The Box Above"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(3, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 14)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "(7)"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(206, 57)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 14)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "(6)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(3, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 14)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "(5)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(207, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 14)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "(4)"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(3, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(23, 14)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "(3)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(285, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "(2)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(3, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 14)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "(1)"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ADD A NEW SHOW"
        '
        'AddNewShowtextBox
        '
        Me.AddNewShowtextBox.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddNewShowtextBox.Location = New System.Drawing.Point(30, 19)
        Me.AddNewShowtextBox.MaxLength = 50
        Me.AddNewShowtextBox.Name = "AddNewShowtextBox"
        Me.AddNewShowtextBox.Size = New System.Drawing.Size(307, 22)
        Me.AddNewShowtextBox.TabIndex = 1
        Me.AddNewShowtextBox.Visible = False
        '
        'NewShowFrame
        '
        Me.NewShowFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.NewShowFrame.Controls.Add(Me.Label52)
        Me.NewShowFrame.Controls.Add(Me.Label51)
        Me.NewShowFrame.Controls.Add(Me.AssignPrModelButn)
        Me.NewShowFrame.Controls.Add(Me.AssignPricesButn)
        Me.NewShowFrame.Location = New System.Drawing.Point(657, 433)
        Me.NewShowFrame.Name = "NewShowFrame"
        Me.NewShowFrame.Size = New System.Drawing.Size(338, 215)
        Me.NewShowFrame.TabIndex = 4
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.Color.Blue
        Me.Label52.Location = New System.Drawing.Point(9, 132)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(289, 14)
        Me.Label52.TabIndex = 14
        Me.Label52.Text = "Assign PRICE MODELs to the Seats..."
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.Blue
        Me.Label51.Location = New System.Drawing.Point(9, 29)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(289, 14)
        Me.Label51.TabIndex = 13
        Me.Label51.Text = "Create/Modify a PRICE MODEL For this Show..."
        '
        'AssignPrModelButn
        '
        Me.AssignPrModelButn.BackColor = System.Drawing.SystemColors.Control
        Me.AssignPrModelButn.Location = New System.Drawing.Point(56, 153)
        Me.AssignPrModelButn.Name = "AssignPrModelButn"
        Me.AssignPrModelButn.Size = New System.Drawing.Size(213, 40)
        Me.AssignPrModelButn.TabIndex = 1
        Me.AssignPrModelButn.Text = "Assign Price Model to Seats"
        Me.AssignPrModelButn.UseVisualStyleBackColor = False
        '
        'AssignPricesButn
        '
        Me.AssignPricesButn.BackColor = System.Drawing.SystemColors.Control
        Me.AssignPricesButn.Location = New System.Drawing.Point(55, 54)
        Me.AssignPricesButn.Name = "AssignPricesButn"
        Me.AssignPricesButn.Size = New System.Drawing.Size(213, 40)
        Me.AssignPricesButn.TabIndex = 0
        Me.AssignPricesButn.Text = "Modify Price Model for this Show"
        Me.AssignPricesButn.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label48)
        Me.Frame2.Controls.Add(Me.PerfList)
        Me.Frame2.Controls.Add(Me.MODGAChk)
        Me.Frame2.Controls.Add(Me.ADDGAChk)
        Me.Frame2.Controls.Add(Me.RemovePerfButn)
        Me.Frame2.Controls.Add(Me.UpdatePerfButn)
        Me.Frame2.Controls.Add(Me.Label47)
        Me.Frame2.Controls.Add(Me.Label46)
        Me.Frame2.Controls.Add(Me.Label45)
        Me.Frame2.Controls.Add(Me.Label44)
        Me.Frame2.Controls.Add(Me.Label43)
        Me.Frame2.Controls.Add(Me.Label42)
        Me.Frame2.Controls.Add(Me.Label41)
        Me.Frame2.Controls.Add(Me.Label40)
        Me.Frame2.Controls.Add(Me.PerfTimeMod)
        Me.Frame2.Controls.Add(Me.PerfTimeAdd)
        Me.Frame2.Controls.Add(Me.Label39)
        Me.Frame2.Controls.Add(Me.PerfDateMod)
        Me.Frame2.Controls.Add(Me.Label38)
        Me.Frame2.Controls.Add(Me.PerfDateAdd)
        Me.Frame2.Controls.Add(Me.AddPerfButn)
        Me.Frame2.Location = New System.Drawing.Point(8, 351)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(642, 338)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "The Performances"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Blue
        Me.Label48.Location = New System.Drawing.Point(390, 78)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(176, 31)
        Me.Label48.TabIndex = 52
        Me.Label48.Text = "These Are The Performances For The Show Selected Above"
        '
        'PerfList
        '
        Me.PerfList.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PerfList.ItemHeight = 18
        Me.PerfList.Location = New System.Drawing.Point(17, 20)
        Me.PerfList.Name = "PerfList"
        Me.PerfList.Size = New System.Drawing.Size(361, 130)
        Me.PerfList.TabIndex = 51
        Me.PerfList.TabStop = False
        '
        'MODGAChk
        '
        Me.MODGAChk.Location = New System.Drawing.Point(27, 242)
        Me.MODGAChk.Name = "MODGAChk"
        Me.MODGAChk.Size = New System.Drawing.Size(250, 15)
        Me.MODGAChk.TabIndex = 50
        Me.MODGAChk.Text = "This Performance Is GENERAL ADMISSION"
        '
        'ADDGAChk
        '
        Me.ADDGAChk.Location = New System.Drawing.Point(28, 175)
        Me.ADDGAChk.Name = "ADDGAChk"
        Me.ADDGAChk.Size = New System.Drawing.Size(250, 16)
        Me.ADDGAChk.TabIndex = 49
        Me.ADDGAChk.Text = "This Performance Is GENERAL ADMISSION"
        '
        'RemovePerfButn
        '
        Me.RemovePerfButn.Location = New System.Drawing.Point(318, 304)
        Me.RemovePerfButn.Name = "RemovePerfButn"
        Me.RemovePerfButn.Size = New System.Drawing.Size(70, 31)
        Me.RemovePerfButn.TabIndex = 48
        Me.RemovePerfButn.Text = "REMOVE"
        '
        'UpdatePerfButn
        '
        Me.UpdatePerfButn.Location = New System.Drawing.Point(554, 248)
        Me.UpdatePerfButn.Name = "UpdatePerfButn"
        Me.UpdatePerfButn.Size = New System.Drawing.Size(70, 31)
        Me.UpdatePerfButn.TabIndex = 47
        Me.UpdatePerfButn.Text = "UPDATE"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(491, 260)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(57, 14)
        Me.Label47.TabIndex = 46
        Me.Label47.Text = "Then Hit:"
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.Black
        Me.Label46.Location = New System.Drawing.Point(491, 194)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(57, 14)
        Me.Label46.TabIndex = 45
        Me.Label46.Text = "Then Hit:"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.Black
        Me.Label45.Location = New System.Drawing.Point(46, 317)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(271, 17)
        Me.Label45.TabIndex = 44
        Me.Label45.Text = "Select a Performance from the list Then Hit:"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(28, 297)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(166, 14)
        Me.Label44.TabIndex = 43
        Me.Label44.Text = "REMOVE A PERFORMANCE"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(28, 226)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(166, 14)
        Me.Label43.TabIndex = 42
        Me.Label43.Text = "MODIFY A PERFORMANCE"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(28, 157)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(166, 14)
        Me.Label42.TabIndex = 41
        Me.Label42.Text = "ADD A NEW PERFORMANCE"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.Black
        Me.Label41.Location = New System.Drawing.Point(46, 257)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(207, 28)
        Me.Label41.TabIndex = 40
        Me.Label41.Text = "Select a Performance from the list and Modify these contents"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.Black
        Me.Label40.Location = New System.Drawing.Point(46, 192)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(207, 14)
        Me.Label40.TabIndex = 39
        Me.Label40.Text = "Enter as DATE and Select a TIME"
        '
        'PerfTimeMod
        '
        Me.PerfTimeMod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PerfTimeMod.Location = New System.Drawing.Point(390, 256)
        Me.PerfTimeMod.Name = "PerfTimeMod"
        Me.PerfTimeMod.Size = New System.Drawing.Size(85, 22)
        Me.PerfTimeMod.TabIndex = 13
        '
        'PerfTimeAdd
        '
        Me.PerfTimeAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PerfTimeAdd.Location = New System.Drawing.Point(390, 188)
        Me.PerfTimeAdd.Name = "PerfTimeAdd"
        Me.PerfTimeAdd.Size = New System.Drawing.Size(85, 22)
        Me.PerfTimeAdd.TabIndex = 11
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(267, 283)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(110, 14)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Enter as MM/DD/YY"
        '
        'PerfDateMod
        '
        Me.PerfDateMod.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PerfDateMod.Location = New System.Drawing.Point(274, 256)
        Me.PerfDateMod.Name = "PerfDateMod"
        Me.PerfDateMod.Size = New System.Drawing.Size(82, 22)
        Me.PerfDateMod.TabIndex = 12
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(267, 215)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(110, 14)
        Me.Label38.TabIndex = 34
        Me.Label38.Text = "Enter as MM/DD/YY"
        '
        'PerfDateAdd
        '
        Me.PerfDateAdd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PerfDateAdd.Location = New System.Drawing.Point(274, 188)
        Me.PerfDateAdd.Name = "PerfDateAdd"
        Me.PerfDateAdd.Size = New System.Drawing.Size(82, 22)
        Me.PerfDateAdd.TabIndex = 10
        '
        'AddPerfButn
        '
        Me.AddPerfButn.Location = New System.Drawing.Point(552, 184)
        Me.AddPerfButn.Name = "AddPerfButn"
        Me.AddPerfButn.Size = New System.Drawing.Size(70, 31)
        Me.AddPerfButn.TabIndex = 19
        Me.AddPerfButn.Text = "ADD"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.txtShowGroup3)
        Me.Panel1.Controls.Add(Me.Label59)
        Me.Panel1.Controls.Add(Me.txtShowGroup2)
        Me.Panel1.Controls.Add(Me.Label57)
        Me.Panel1.Controls.Add(Me.txtShowGroup1)
        Me.Panel1.Controls.Add(Me.Label58)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.Label55)
        Me.Panel1.Controls.Add(Me.Label56)
        Me.Panel1.Location = New System.Drawing.Point(654, 343)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(344, 90)
        Me.Panel1.TabIndex = 7
        '
        'txtShowGroup3
        '
        Me.txtShowGroup3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowGroup3.Location = New System.Drawing.Point(32, 63)
        Me.txtShowGroup3.MaxLength = 50
        Me.txtShowGroup3.Name = "txtShowGroup3"
        Me.txtShowGroup3.Size = New System.Drawing.Size(274, 22)
        Me.txtShowGroup3.TabIndex = 60
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(10, 67)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(15, 14)
        Me.Label59.TabIndex = 61
        Me.Label59.Text = "3:"
        '
        'txtShowGroup2
        '
        Me.txtShowGroup2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowGroup2.Location = New System.Drawing.Point(32, 41)
        Me.txtShowGroup2.MaxLength = 50
        Me.txtShowGroup2.Name = "txtShowGroup2"
        Me.txtShowGroup2.Size = New System.Drawing.Size(274, 22)
        Me.txtShowGroup2.TabIndex = 57
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(10, 45)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(15, 14)
        Me.Label57.TabIndex = 59
        Me.Label57.Text = "2:"
        '
        'txtShowGroup1
        '
        Me.txtShowGroup1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShowGroup1.Location = New System.Drawing.Point(32, 19)
        Me.txtShowGroup1.MaxLength = 50
        Me.txtShowGroup1.Name = "txtShowGroup1"
        Me.txtShowGroup1.Size = New System.Drawing.Size(274, 22)
        Me.txtShowGroup1.TabIndex = 56
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(10, 23)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(15, 14)
        Me.Label58.TabIndex = 58
        Me.Label58.Text = "1:"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(236, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 19)
        Me.Button2.TabIndex = 55
        Me.Button2.TabStop = False
        Me.Button2.Text = "example"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(29, 2)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(168, 14)
        Me.Label55.TabIndex = 54
        Me.Label55.Text = "Internet Show Groups: "
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Blue
        Me.Label56.Location = New System.Drawing.Point(9, 2)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(23, 14)
        Me.Label56.TabIndex = 53
        Me.Label56.Text = "(9)"
        '
        'frmShows
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.NewShowFrame)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.frmHeadLbl)
        Me.Controls.Add(Me.ExitButn)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmShows"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmShows"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AddFrame.ResumeLayout(False)
        Me.NewShowFrame.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
