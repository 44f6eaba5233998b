Partial Class frmPriceModels
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents frmHeadLbl As System.Windows.Forms.Label
    Friend WithEvents formLbl As System.Windows.Forms.Label
    Friend WithEvents ShowNamesList As System.Windows.Forms.ComboBox
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GenALbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents AddAllocLbl1 As System.Windows.Forms.Label
    Friend WithEvents AllocDollarSignLbl As System.Windows.Forms.Label
    Friend WithEvents AddAllocLbl2 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents PrMDescAddText As System.Windows.Forms.TextBox
    Friend WithEvents AddButn As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents AddAllocLbl3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PrMDescModText As System.Windows.Forms.TextBox
    Friend WithEvents ModifyButn As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents RemoveButn As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents inPkg As System.Windows.Forms.CheckBox
    Friend WithEvents CNT As System.Windows.Forms.TextBox
    Friend WithEvents AAT As System.Windows.Forms.TextBox
    Friend WithEvents CT As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPriceModels))
        Me.frmHeadLbl = New System.Windows.Forms.Label
        Me.formLbl = New System.Windows.Forms.Label
        Me.ShowNamesList = New System.Windows.Forms.ComboBox
        Me.ExitButn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.AllocDollarSignLbl = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.RemoveButn = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.ModifyButn = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.PrMDescModText = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.AddAllocLbl3 = New System.Windows.Forms.Label
        Me.inPkg = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.AddButn = New System.Windows.Forms.Button
        Me.PrMDescAddText = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.AddAllocLbl2 = New System.Windows.Forms.Label
        Me.AAT = New System.Windows.Forms.TextBox
        Me.CT = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.CNT = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.AddAllocLbl1 = New System.Windows.Forms.Label
        Me.GenALbl = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmHeadLbl
        '
        Me.frmHeadLbl.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmHeadLbl.ForeColor = System.Drawing.Color.Red
        Me.frmHeadLbl.Location = New System.Drawing.Point(6, 5)
        Me.frmHeadLbl.Name = "frmHeadLbl"
        Me.frmHeadLbl.Size = New System.Drawing.Size(189, 27)
        Me.frmHeadLbl.TabIndex = 3
        Me.frmHeadLbl.Text = "Pricing Models - "
        '
        'formLbl
        '
        Me.formLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.formLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.formLbl.ForeColor = System.Drawing.Color.Blue
        Me.formLbl.Location = New System.Drawing.Point(206, 8)
        Me.formLbl.Name = "formLbl"
        Me.formLbl.Size = New System.Drawing.Size(129, 24)
        Me.formLbl.TabIndex = 4
        Me.formLbl.Text = "NON-PACKAGE"
        Me.formLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ShowNamesList
        '
        Me.ShowNamesList.BackColor = System.Drawing.Color.Silver
        Me.ShowNamesList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShowNamesList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowNamesList.ForeColor = System.Drawing.Color.FromArgb(128, 255, 128)
        Me.ShowNamesList.Location = New System.Drawing.Point(576, 7)
        Me.ShowNamesList.Name = "ShowNamesList"
        Me.ShowNamesList.Size = New System.Drawing.Size(432, 24)
        Me.ShowNamesList.TabIndex = 5
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.ForeColor = System.Drawing.Color.Black
        Me.ExitButn.Location = New System.Drawing.Point(902, 644)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(95, 33)
        Me.ExitButn.TabIndex = 6
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.AllocDollarSignLbl)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.RemoveButn)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.ModifyButn)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.PrMDescModText)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.AddAllocLbl3)
        Me.GroupBox1.Controls.Add(Me.inPkg)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.AddButn)
        Me.GroupBox1.Controls.Add(Me.PrMDescAddText)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.AddAllocLbl2)
        Me.GroupBox1.Controls.Add(Me.AAT)
        Me.GroupBox1.Controls.Add(Me.CT)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.CNT)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.AddAllocLbl1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 50)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(993, 578)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Price Codes"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.PictureBox9)
        Me.Panel1.Controls.Add(Me.PictureBox8)
        Me.Panel1.Controls.Add(Me.PictureBox7)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(10, 389)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(21, 150)
        Me.Panel1.TabIndex = 82
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(6, 134)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox9.TabIndex = 8
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(6, 117)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox8.TabIndex = 7
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(6, 101)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox7.TabIndex = 6
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(6, 84)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox6.TabIndex = 5
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(6, 67)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox5.TabIndex = 4
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(6, 51)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox4.TabIndex = 3
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(6, 35)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 15)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'AllocDollarSignLbl
        '
        Me.AllocDollarSignLbl.BackColor = System.Drawing.SystemColors.Control
        Me.AllocDollarSignLbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AllocDollarSignLbl.ForeColor = System.Drawing.Color.Black
        Me.AllocDollarSignLbl.Location = New System.Drawing.Point(69, 120)
        Me.AllocDollarSignLbl.Name = "AllocDollarSignLbl"
        Me.AllocDollarSignLbl.Size = New System.Drawing.Size(10, 22)
        Me.AllocDollarSignLbl.TabIndex = 51
        Me.AllocDollarSignLbl.Text = "$"
        Me.AllocDollarSignLbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AllocDollarSignLbl.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(33, 389)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(949, 148)
        Me.ListBox1.TabIndex = 81
        Me.ListBox1.TabStop = False
        '
        'RemoveButn
        '
        Me.RemoveButn.BackColor = System.Drawing.SystemColors.Control
        Me.RemoveButn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RemoveButn.ForeColor = System.Drawing.Color.Black
        Me.RemoveButn.Location = New System.Drawing.Point(347, 327)
        Me.RemoveButn.Name = "RemoveButn"
        Me.RemoveButn.Size = New System.Drawing.Size(61, 33)
        Me.RemoveButn.TabIndex = 80
        Me.RemoveButn.Text = "REMOVE"
        Me.RemoveButn.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(89, 335)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(249, 16)
        Me.Label35.TabIndex = 79
        Me.Label35.Text = "Select a MODEL From the Table Then Hit:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ModifyButn
        '
        Me.ModifyButn.BackColor = System.Drawing.SystemColors.Control
        Me.ModifyButn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModifyButn.ForeColor = System.Drawing.Color.Black
        Me.ModifyButn.Location = New System.Drawing.Point(521, 263)
        Me.ModifyButn.Name = "ModifyButn"
        Me.ModifyButn.Size = New System.Drawing.Size(60, 33)
        Me.ModifyButn.TabIndex = 78
        Me.ModifyButn.Text = "MODIFY"
        Me.ModifyButn.UseVisualStyleBackColor = False
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(459, 263)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(60, 25)
        Me.Label34.TabIndex = 77
        Me.Label34.Text = "Then Hit:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrMDescModText
        '
        Me.PrMDescModText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrMDescModText.Location = New System.Drawing.Point(301, 263)
        Me.PrMDescModText.Name = "PrMDescModText"
        Me.PrMDescModText.Size = New System.Drawing.Size(151, 21)
        Me.PrMDescModText.TabIndex = 76
        Me.PrMDescModText.TabStop = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(86, 263)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(218, 18)
        Me.Label33.TabIndex = 75
        Me.Label33.Text = "Modify the Price Model Description:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(86, 245)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(555, 18)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "Select a Model from the table below, Modify the amounts below the code names as necessary"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label31.Location = New System.Drawing.Point(35, 366)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(467, 16)
        Me.Label31.TabIndex = 73
        Me.Label31.Text = "COMPLETED PRICING MODELs (i.e. Currently Available Pricing Models)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label30.Location = New System.Drawing.Point(3, 543)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(391, 31)
        Me.Label30.TabIndex = 72
        Me.Label30.Text = "*** Note: This Price Code Amount (In Price Model 'A') will be used for GENERAL ADMISSION and Internet Ticket sales."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AddAllocLbl3
        '
        Me.AddAllocLbl3.BackColor = System.Drawing.SystemColors.Control
        Me.AddAllocLbl3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddAllocLbl3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.AddAllocLbl3.Location = New System.Drawing.Point(766, 235)
        Me.AddAllocLbl3.Name = "AddAllocLbl3"
        Me.AddAllocLbl3.Size = New System.Drawing.Size(216, 40)
        Me.AddAllocLbl3.TabIndex = 71
        Me.AddAllocLbl3.Text = "Add in the 'Allocation Amounts' for each category"
        Me.AddAllocLbl3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddAllocLbl3.Visible = False
        '
        'inPkg
        '
        Me.inPkg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inPkg.ForeColor = System.Drawing.Color.Black
        Me.inPkg.Location = New System.Drawing.Point(859, 176)
        Me.inPkg.Name = "inPkg"
        Me.inPkg.Size = New System.Drawing.Size(129, 57)
        Me.inPkg.TabIndex = 70
        Me.inPkg.Text = "CHECK Here, before 'ADD'ing,  if this show will be included in a Package"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label29.Location = New System.Drawing.Point(38, 281)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(491, 21)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "The Description will appear on some reports and may appear on the tickets"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AddButn
        '
        Me.AddButn.BackColor = System.Drawing.SystemColors.Control
        Me.AddButn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButn.ForeColor = System.Drawing.Color.Black
        Me.AddButn.Location = New System.Drawing.Point(796, 189)
        Me.AddButn.Name = "AddButn"
        Me.AddButn.Size = New System.Drawing.Size(60, 33)
        Me.AddButn.TabIndex = 68
        Me.AddButn.Text = "ADD"
        Me.AddButn.UseVisualStyleBackColor = False
        '
        'PrMDescAddText
        '
        Me.PrMDescAddText.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrMDescAddText.Location = New System.Drawing.Point(577, 195)
        Me.PrMDescAddText.Name = "PrMDescAddText"
        Me.PrMDescAddText.Size = New System.Drawing.Size(151, 21)
        Me.PrMDescAddText.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(740, 193)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(60, 25)
        Me.Label28.TabIndex = 66
        Me.Label28.Text = "Then Hit:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(84, 192)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(497, 25)
        Me.Label27.TabIndex = 65
        Me.Label27.Text = "Fill in the textboxes below the price code names, Enter the Price Model Description:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label26.Location = New System.Drawing.Point(66, 312)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(289, 24)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "To Remove a Pricing Model from the Table"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label25.Location = New System.Drawing.Point(65, 221)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(271, 24)
        Me.Label25.TabIndex = 63
        Me.Label25.Text = "To Modify a Pricing Model in the Table"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label24.Location = New System.Drawing.Point(63, 169)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(271, 24)
        Me.Label24.TabIndex = 62
        Me.Label24.Text = "To Add a New Pricing Model to the Table"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AddAllocLbl2
        '
        Me.AddAllocLbl2.BackColor = System.Drawing.SystemColors.Control
        Me.AddAllocLbl2.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddAllocLbl2.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.AddAllocLbl2.Location = New System.Drawing.Point(82, 143)
        Me.AddAllocLbl2.Name = "AddAllocLbl2"
        Me.AddAllocLbl2.Size = New System.Drawing.Size(499, 25)
        Me.AddAllocLbl2.TabIndex = 61
        Me.AddAllocLbl2.Text = "Allocation Amounts are required for shows that are included in a package."
        Me.AddAllocLbl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddAllocLbl2.Visible = False
        '
        'AAT
        '
        Me.AAT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AAT.Location = New System.Drawing.Point(83, 119)
        Me.AAT.Name = "AAT"
        Me.AAT.Size = New System.Drawing.Size(45, 21)
        Me.AAT.TabIndex = 19
        Me.AAT.Visible = False
        '
        'CT
        '
        Me.CT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CT.Location = New System.Drawing.Point(83, 85)
        Me.CT.Name = "CT"
        Me.CT.Size = New System.Drawing.Size(45, 21)
        Me.CT.TabIndex = 9
        Me.CT.Visible = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(920, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(10, 22)
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "$"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(812, 85)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(10, 22)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "$"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(705, 85)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(10, 22)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "$"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(599, 85)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(10, 22)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "$"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(491, 85)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(10, 22)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "$"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(387, 85)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(10, 22)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "$"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(282, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 22)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "$"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(173, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(10, 22)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "$"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(69, 85)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 22)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "$"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label14.Location = New System.Drawing.Point(121, 76)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 7)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "***"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CNT
        '
        Me.CNT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNT.Location = New System.Drawing.Point(48, 51)
        Me.CNT.Name = "CNT"
        Me.CNT.Size = New System.Drawing.Size(81, 21)
        Me.CNT.TabIndex = 0
        Me.CNT.Visible = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(883, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(12, 22)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "9"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(779, 50)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 22)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "8"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(674, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(8, 22)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "7"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(563, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 22)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "6"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(457, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(9, 22)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "5"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(351, 50)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(9, 22)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "4"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(245, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(9, 22)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "3"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(141, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(9, 22)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "2"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(34, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 22)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "1"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label4.Location = New System.Drawing.Point(382, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(575, 25)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "The names may extend past the view shown in each textbox    or may be left blank to skip that price code"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.Label3.Location = New System.Drawing.Point(99, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(289, 25)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Up to 9 Named Categories May Be Specified"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label2.Location = New System.Drawing.Point(35, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 22)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "#"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.Label1.Location = New System.Drawing.Point(51, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 27)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "NAME"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(38, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(10, 22)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "1"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(673, 50)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(12, 22)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "7"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AddAllocLbl1
        '
        Me.AddAllocLbl1.BackColor = System.Drawing.SystemColors.Control
        Me.AddAllocLbl1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddAllocLbl1.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.AddAllocLbl1.Location = New System.Drawing.Point(1, 118)
        Me.AddAllocLbl1.Name = "AddAllocLbl1"
        Me.AddAllocLbl1.Size = New System.Drawing.Size(70, 24)
        Me.AddAllocLbl1.TabIndex = 50
        Me.AddAllocLbl1.Text = "Allocation Amounts"
        Me.AddAllocLbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AddAllocLbl1.Visible = False
        '
        'GenALbl
        '
        Me.GenALbl.BackColor = System.Drawing.SystemColors.Control
        Me.GenALbl.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenALbl.ForeColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.GenALbl.Location = New System.Drawing.Point(574, 29)
        Me.GenALbl.Name = "GenALbl"
        Me.GenALbl.Size = New System.Drawing.Size(433, 25)
        Me.GenALbl.TabIndex = 8
        Me.GenALbl.Text = "Note: This Show Has GENERAL ADMISSION Performances!"
        Me.GenALbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.GenALbl.Visible = False
        '
        'frmPriceModels
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.Controls.Add(Me.GenALbl)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.ShowNamesList)
        Me.Controls.Add(Me.formLbl)
        Me.Controls.Add(Me.frmHeadLbl)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPriceModels"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmPriceModels"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
