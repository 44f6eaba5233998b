<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintHouse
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintHouse))
        Me.frmHeadLbl = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SeatPlanList = New System.Windows.Forms.ComboBox
        Me.SectionList = New System.Windows.Forms.ComboBox
        Me.TicketList = New System.Windows.Forms.ComboBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AmountText = New System.Windows.Forms.TextBox
        Me.TimeText = New System.Windows.Forms.TextBox
        Me.DateText = New System.Windows.Forms.TextBox
        Me.ShowNameText = New System.Windows.Forms.TextBox
        Me.SSTF4 = New System.Windows.Forms.TextBox
        Me.SSTF3 = New System.Windows.Forms.TextBox
        Me.SSTF2 = New System.Windows.Forms.TextBox
        Me.SSTF1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.GenAdmCheck = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ExitButn = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.VPFrame = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.ViewPro1 = New AxVIEWPR32Lib.AxViewPro
        Me.Panel1.SuspendLayout()
        Me.VPFrame.SuspendLayout()
        CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmHeadLbl
        '
        Me.frmHeadLbl.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmHeadLbl.ForeColor = System.Drawing.Color.Red
        Me.frmHeadLbl.Location = New System.Drawing.Point(3, 5)
        Me.frmHeadLbl.Name = "frmHeadLbl"
        Me.frmHeadLbl.Size = New System.Drawing.Size(524, 27)
        Me.frmHeadLbl.TabIndex = 7
        Me.frmHeadLbl.Text = "TICKET PRINTING FROM A SEATING PLAN"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(110, 81)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Select Seat Plan"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(110, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Select Section"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(63, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select Ticket Template"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SeatPlanList
        '
        Me.SeatPlanList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SeatPlanList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeatPlanList.Location = New System.Drawing.Point(235, 78)
        Me.SeatPlanList.Name = "SeatPlanList"
        Me.SeatPlanList.Size = New System.Drawing.Size(355, 24)
        Me.SeatPlanList.TabIndex = 0
        '
        'SectionList
        '
        Me.SectionList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SectionList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SectionList.Location = New System.Drawing.Point(235, 114)
        Me.SectionList.Name = "SectionList"
        Me.SectionList.Size = New System.Drawing.Size(355, 24)
        Me.SectionList.TabIndex = 1
        '
        'TicketList
        '
        Me.TicketList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TicketList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TicketList.Location = New System.Drawing.Point(235, 149)
        Me.TicketList.Name = "TicketList"
        Me.TicketList.Size = New System.Drawing.Size(355, 24)
        Me.TicketList.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.AmountText)
        Me.Panel1.Controls.Add(Me.TimeText)
        Me.Panel1.Controls.Add(Me.DateText)
        Me.Panel1.Controls.Add(Me.ShowNameText)
        Me.Panel1.Controls.Add(Me.SSTF4)
        Me.Panel1.Controls.Add(Me.SSTF3)
        Me.Panel1.Controls.Add(Me.SSTF2)
        Me.Panel1.Controls.Add(Me.SSTF1)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.GenAdmCheck)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(78, 191)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 204)
        Me.Panel1.TabIndex = 14
        '
        'AmountText
        '
        Me.AmountText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountText.Location = New System.Drawing.Point(136, 83)
        Me.AmountText.Name = "AmountText"
        Me.AmountText.Size = New System.Drawing.Size(57, 20)
        Me.AmountText.TabIndex = 6
        '
        'TimeText
        '
        Me.TimeText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeText.Location = New System.Drawing.Point(136, 59)
        Me.TimeText.Name = "TimeText"
        Me.TimeText.Size = New System.Drawing.Size(94, 20)
        Me.TimeText.TabIndex = 5
        '
        'DateText
        '
        Me.DateText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateText.Location = New System.Drawing.Point(136, 34)
        Me.DateText.Name = "DateText"
        Me.DateText.Size = New System.Drawing.Size(94, 20)
        Me.DateText.TabIndex = 4
        '
        'ShowNameText
        '
        Me.ShowNameText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ShowNameText.Location = New System.Drawing.Point(136, 9)
        Me.ShowNameText.Name = "ShowNameText"
        Me.ShowNameText.Size = New System.Drawing.Size(362, 20)
        Me.ShowNameText.TabIndex = 3
        '
        'SSTF4
        '
        Me.SSTF4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF4.Location = New System.Drawing.Point(414, 146)
        Me.SSTF4.Name = "SSTF4"
        Me.SSTF4.Size = New System.Drawing.Size(94, 20)
        Me.SSTF4.TabIndex = 10
        '
        'SSTF3
        '
        Me.SSTF3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF3.Location = New System.Drawing.Point(294, 146)
        Me.SSTF3.Name = "SSTF3"
        Me.SSTF3.Size = New System.Drawing.Size(94, 20)
        Me.SSTF3.TabIndex = 9
        '
        'SSTF2
        '
        Me.SSTF2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF2.Location = New System.Drawing.Point(158, 146)
        Me.SSTF2.Name = "SSTF2"
        Me.SSTF2.Size = New System.Drawing.Size(94, 20)
        Me.SSTF2.TabIndex = 8
        '
        'SSTF1
        '
        Me.SSTF1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTF1.Location = New System.Drawing.Point(31, 146)
        Me.SSTF1.Name = "SSTF1"
        Me.SSTF1.Size = New System.Drawing.Size(94, 20)
        Me.SSTF1.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label12.Location = New System.Drawing.Point(397, 147)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 17)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "4"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label11.Location = New System.Drawing.Point(276, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 17)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "3"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label10.Location = New System.Drawing.Point(137, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 17)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "2"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label9.Location = New System.Drawing.Point(11, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 17)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "1"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GenAdmCheck
        '
        Me.GenAdmCheck.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GenAdmCheck.Location = New System.Drawing.Point(13, 184)
        Me.GenAdmCheck.Name = "GenAdmCheck"
        Me.GenAdmCheck.Size = New System.Drawing.Size(180, 15)
        Me.GenAdmCheck.TabIndex = 14
        Me.GenAdmCheck.TabStop = False
        Me.GenAdmCheck.Text = "Print as General Admission"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 124)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(179, 17)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Show Specific Text Fields..."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(5, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(117, 17)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Ticket Price $"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Time"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(117, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Date"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(117, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Show Name"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(907, 638)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(90, 27)
        Me.ExitButn.TabIndex = 15
        Me.ExitButn.TabStop = False
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(769, 246)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(104, 27)
        Me.Button1.TabIndex = 16
        Me.Button1.TabStop = False
        Me.Button1.Text = "View Test Ticket"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Location = New System.Drawing.Point(769, 285)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(104, 27)
        Me.Button2.TabIndex = 17
        Me.Button2.TabStop = False
        Me.Button2.Text = "Print Test Ticket"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Location = New System.Drawing.Point(728, 331)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(201, 27)
        Me.Button3.TabIndex = 18
        Me.Button3.TabStop = False
        Me.Button3.Text = "Print Selected Section"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'VPFrame
        '
        Me.VPFrame.BackColor = System.Drawing.SystemColors.GrayText
        Me.VPFrame.Controls.Add(Me.ViewPro1)
        Me.VPFrame.Controls.Add(Me.Button4)
        Me.VPFrame.Location = New System.Drawing.Point(-314, 413)
        Me.VPFrame.Name = "VPFrame"
        Me.VPFrame.Size = New System.Drawing.Size(925, 610)
        Me.VPFrame.TabIndex = 19
        Me.VPFrame.TabStop = False
        Me.VPFrame.Text = "Ticket Preview"
        Me.VPFrame.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Location = New System.Drawing.Point(735, 566)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(106, 27)
        Me.Button4.TabIndex = 1
        Me.Button4.Text = "Done"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'ViewPro1
        '
        Me.ViewPro1.Enabled = True
        Me.ViewPro1.Location = New System.Drawing.Point(322, 13)
        Me.ViewPro1.Name = "ViewPro1"
        Me.ViewPro1.OcxState = CType(resources.GetObject("ViewPro1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ViewPro1.Size = New System.Drawing.Size(597, 268)
        Me.ViewPro1.TabIndex = 44
        '
        'frmPrintHouse
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.Controls.Add(Me.VPFrame)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TicketList)
        Me.Controls.Add(Me.SectionList)
        Me.Controls.Add(Me.SeatPlanList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.frmHeadLbl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPrintHouse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmPrintHouse"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.VPFrame.ResumeLayout(False)
        CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frmHeadLbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SeatPlanList As System.Windows.Forms.ComboBox
    Friend WithEvents SectionList As System.Windows.Forms.ComboBox
    Friend WithEvents TicketList As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GenAdmCheck As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SSTF1 As System.Windows.Forms.TextBox
    Friend WithEvents SSTF2 As System.Windows.Forms.TextBox
    Friend WithEvents SSTF3 As System.Windows.Forms.TextBox
    Friend WithEvents SSTF4 As System.Windows.Forms.TextBox
    Friend WithEvents ShowNameText As System.Windows.Forms.TextBox
    Friend WithEvents DateText As System.Windows.Forms.TextBox
    Friend WithEvents TimeText As System.Windows.Forms.TextBox
    Friend WithEvents AmountText As System.Windows.Forms.TextBox
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ViewPro1 As AxVIEWPR32Lib.AxViewPro
    Friend WithEvents VPFrame As System.Windows.Forms.GroupBox
End Class
