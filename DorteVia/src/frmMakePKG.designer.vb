<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMakePKG
#Region "Windows Form Designer generated code "
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.frmHeadLbl = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.HiddenList = New System.Windows.Forms.ListBox
		Me.RemoveShowPerfButn = New System.Windows.Forms.Button
		Me.RemoveShowButn = New System.Windows.Forms.Button
		Me.AddShowButn = New System.Windows.Forms.Button
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.PKGList = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.TheList = New System.Windows.Forms.ListBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.showList = New System.Windows.Forms.ComboBox
		Me.AddToPKG = New System.Windows.Forms.Button
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.PerfList = New System.Windows.Forms.ListBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.NewShowFrame = New System.Windows.Forms.Panel
		Me.Label52 = New System.Windows.Forms.Label
		Me.Label51 = New System.Windows.Forms.Label
		Me.AssignPrModelButn = New System.Windows.Forms.Button
		Me.AssignPricesButn = New System.Windows.Forms.Button
		Me.ExitButn = New System.Windows.Forms.Button
		Me.SeatPlanList = New System.Windows.Forms.ListBox
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.NewShowFrame.SuspendLayout()
		Me.SuspendLayout()
		Me.frmHeadLbl.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmHeadLbl.ForeColor = System.Drawing.Color.Red
		Me.frmHeadLbl.Location = New System.Drawing.Point(5, 8)
		Me.frmHeadLbl.Name = "frmHeadLbl"
		Me.frmHeadLbl.Size = New System.Drawing.Size(550, 27)
		Me.frmHeadLbl.TabIndex = 3
		Me.frmHeadLbl.Text = "Add / Remove / Modify Subscription Packages"
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.HiddenList)
		Me.GroupBox1.Controls.Add(Me.RemoveShowPerfButn)
		Me.GroupBox1.Controls.Add(Me.RemoveShowButn)
		Me.GroupBox1.Controls.Add(Me.AddShowButn)
		Me.GroupBox1.Controls.Add(Me.Label8)
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.Controls.Add(Me.PKGList)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.Label16)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label3)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.TheList)
		Me.GroupBox1.Controls.Add(Me.Panel1)
		Me.GroupBox1.Location = New System.Drawing.Point(27, 59)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(957, 219)
		Me.GroupBox1.TabIndex = 4
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "The Subscription Packages"
		Me.HiddenList.Location = New System.Drawing.Point(373, 19)
		Me.HiddenList.Name = "HiddenList"
		Me.HiddenList.Size = New System.Drawing.Size(52, 17)
		Me.HiddenList.TabIndex = 46
		Me.HiddenList.Visible = False
		Me.RemoveShowPerfButn.Location = New System.Drawing.Point(787, 171)
		Me.RemoveShowPerfButn.Name = "RemoveShowPerfButn"
		Me.RemoveShowPerfButn.Size = New System.Drawing.Size(70, 31)
		Me.RemoveShowPerfButn.TabIndex = 45
		Me.RemoveShowPerfButn.Text = "REMOVE"
		Me.RemoveShowButn.Location = New System.Drawing.Point(348, 171)
		Me.RemoveShowButn.Name = "RemoveShowButn"
		Me.RemoveShowButn.Size = New System.Drawing.Size(70, 31)
		Me.RemoveShowButn.TabIndex = 44
		Me.RemoveShowButn.Text = "REMOVE"
		Me.AddShowButn.Location = New System.Drawing.Point(347, 114)
		Me.AddShowButn.Name = "AddShowButn"
		Me.AddShowButn.Size = New System.Drawing.Size(70, 31)
		Me.AddShowButn.TabIndex = 24
		Me.AddShowButn.Text = "ADD"
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(35, 179)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(322, 14)
		Me.Label8.TabIndex = 23
		Me.Label8.Text = "1. Select the Package Name from the listbox then hit"
		Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.Black
		Me.Label7.Location = New System.Drawing.Point(285, 126)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(56, 14)
		Me.Label7.TabIndex = 22
		Me.Label7.Text = "Then Hit "
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.Color.Black
		Me.Label6.Location = New System.Drawing.Point(35, 104)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(286, 14)
		Me.Label6.TabIndex = 21
		Me.Label6.Text = "2. Select the first Show and Performance below,"
		Me.PKGList.CausesValidation = False
		Me.PKGList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PKGList.Location = New System.Drawing.Point(23, 22)
		Me.PKGList.Name = "PKGList"
		Me.PKGList.Size = New System.Drawing.Size(323, 24)
		Me.PKGList.TabIndex = 20
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Black
		Me.Label5.Location = New System.Drawing.Point(35, 79)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(353, 14)
		Me.Label5.TabIndex = 19
		Me.Label5.Text = "1. Type a Subscription Package Name into the box above."
		Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.Black
		Me.Label16.Location = New System.Drawing.Point(518, 177)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(282, 14)
		Me.Label16.TabIndex = 18
		Me.Label16.Text = "Select a 'Show ~ Performance' above then hit "
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.FromARGB(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(515, 148)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(320, 14)
		Me.Label4.TabIndex = 17
		Me.Label4.Text = "REMOVE A SHOW FROM THIS SUBSCRIPTION PACKAGE"
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.Color.FromARGB(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label3.Location = New System.Drawing.Point(16, 156)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(221, 14)
		Me.Label3.TabIndex = 16
		Me.Label3.Text = "REMOVE A PACKAGE"
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.FromARGB(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(15, 61)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(221, 14)
		Me.Label2.TabIndex = 15
		Me.Label2.Text = "ADD A NEW SUBSCRIPTION PACKAGE"
		Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.Blue
		Me.Label1.Location = New System.Drawing.Point(515, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(299, 14)
		Me.Label1.TabIndex = 14
		Me.Label1.Text = "Shows ~ Performances"
		Me.TheList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TheList.ItemHeight = 16
		Me.TheList.Location = New System.Drawing.Point(513, 33)
		Me.TheList.Name = "TheList"
		Me.TheList.Size = New System.Drawing.Size(420, 100)
		Me.TheList.TabIndex = 3
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Location = New System.Drawing.Point(467, 12)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(6, 202)
		Me.Panel1.TabIndex = 2
		Me.GroupBox2.BackColor = System.Drawing.Color.Gray
		Me.GroupBox2.Controls.Add(Me.showList)
		Me.GroupBox2.Controls.Add(Me.AddToPKG)
		Me.GroupBox2.Controls.Add(Me.Label12)
		Me.GroupBox2.Controls.Add(Me.Label11)
		Me.GroupBox2.Controls.Add(Me.Label10)
		Me.GroupBox2.Controls.Add(Me.PerfList)
		Me.GroupBox2.Controls.Add(Me.Label9)
		Me.GroupBox2.Location = New System.Drawing.Point(26, 293)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(615, 287)
		Me.GroupBox2.TabIndex = 5
		Me.GroupBox2.TabStop = False
		Me.showList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.showList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.showList.Location = New System.Drawing.Point(12, 46)
		Me.showList.Name = "showList"
		Me.showList.Size = New System.Drawing.Size(242, 24)
		Me.showList.TabIndex = 26
		Me.AddToPKG.BackColor = System.Drawing.SystemColors.Control
		Me.AddToPKG.Location = New System.Drawing.Point(444, 244)
		Me.AddToPKG.Name = "AddToPKG"
		Me.AddToPKG.Size = New System.Drawing.Size(70, 31)
		Me.AddToPKG.TabIndex = 25
		Me.AddToPKG.Text = "ADD"
		Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.Black
		Me.Label12.Location = New System.Drawing.Point(44, 252)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(397, 14)
		Me.Label12.TabIndex = 21
		Me.Label12.Text = "Select a Show from the list, then Select ONE Performance, then hit "
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label11.Location = New System.Drawing.Point(16, 227)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(388, 14)
		Me.Label11.TabIndex = 20
		Me.Label11.Text = "ADD AN ADDITIONAL Performance to this Package"
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Yellow
		Me.Label10.Location = New System.Drawing.Point(263, 27)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(208, 14)
		Me.Label10.TabIndex = 19
		Me.Label10.Text = "This Show's Performances..."
		Me.PerfList.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PerfList.ItemHeight = 16
		Me.PerfList.Location = New System.Drawing.Point(262, 45)
		Me.PerfList.Name = "PerfList"
		Me.PerfList.Size = New System.Drawing.Size(346, 164)
		Me.PerfList.TabIndex = 18
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Yellow
		Me.Label9.Location = New System.Drawing.Point(12, 24)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(91, 14)
		Me.Label9.TabIndex = 16
		Me.Label9.Text = "The SHOWS..."
		Me.NewShowFrame.BackColor = System.Drawing.Color.FromARGB(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.NewShowFrame.Controls.Add(Me.Label52)
		Me.NewShowFrame.Controls.Add(Me.Label51)
		Me.NewShowFrame.Controls.Add(Me.AssignPrModelButn)
		Me.NewShowFrame.Controls.Add(Me.AssignPricesButn)
		Me.NewShowFrame.Location = New System.Drawing.Point(644, 328)
		Me.NewShowFrame.Name = "NewShowFrame"
		Me.NewShowFrame.Size = New System.Drawing.Size(338, 215)
		Me.NewShowFrame.TabIndex = 6
		Me.Label52.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label52.ForeColor = System.Drawing.Color.Blue
		Me.Label52.Location = New System.Drawing.Point(9, 132)
		Me.Label52.Name = "Label52"
		Me.Label52.Size = New System.Drawing.Size(289, 14)
		Me.Label52.TabIndex = 14
		Me.Label52.Text = "Assign PRICE MODELs to the Seats..."
		Me.Label51.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label51.ForeColor = System.Drawing.Color.Blue
		Me.Label51.Location = New System.Drawing.Point(9, 29)
		Me.Label51.Name = "Label51"
		Me.Label51.Size = New System.Drawing.Size(299, 14)
		Me.Label51.TabIndex = 13
		Me.Label51.Text = "Create/Modify a PRICE MODEL For this Package..."
		Me.AssignPrModelButn.BackColor = System.Drawing.SystemColors.Control
		Me.AssignPrModelButn.Location = New System.Drawing.Point(64, 153)
		Me.AssignPrModelButn.Name = "AssignPrModelButn"
		Me.AssignPrModelButn.Size = New System.Drawing.Size(213, 40)
		Me.AssignPrModelButn.TabIndex = 1
		Me.AssignPrModelButn.Text = "Assign Price Model to Seats"
		Me.AssignPricesButn.BackColor = System.Drawing.SystemColors.Control
		Me.AssignPricesButn.Location = New System.Drawing.Point(63, 54)
		Me.AssignPricesButn.Name = "AssignPricesButn"
		Me.AssignPricesButn.Size = New System.Drawing.Size(213, 40)
		Me.AssignPricesButn.TabIndex = 0
		Me.AssignPricesButn.Text = "Modify Price Model for this Package"
		Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
		Me.ExitButn.Location = New System.Drawing.Point(911, 643)
		Me.ExitButn.Name = "ExitButn"
		Me.ExitButn.Size = New System.Drawing.Size(82, 32)
		Me.ExitButn.TabIndex = 7
		Me.ExitButn.Text = "Exit"
		Me.SeatPlanList.Location = New System.Drawing.Point(32, 592)
		Me.SeatPlanList.Name = "SeatPlanList"
		Me.SeatPlanList.Size = New System.Drawing.Size(215, 17)
		Me.SeatPlanList.TabIndex = 8
		Me.SeatPlanList.Visible = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(1013, 696)
		Me.Controls.Add(Me.SeatPlanList)
		Me.Controls.Add(Me.ExitButn)
		Me.Controls.Add(Me.NewShowFrame)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.frmHeadLbl)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
		Me.Name = "frmMakePKG"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "frmMakePKG"
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.NewShowFrame.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
	Private components As System.ComponentModel.IContainer
	Friend WithEvents frmHeadLbl As System.Windows.Forms.Label
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents NewShowFrame As System.Windows.Forms.Panel
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents AssignPrModelButn As System.Windows.Forms.Button
	Friend WithEvents AssignPricesButn As System.Windows.Forms.Button
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
	Friend WithEvents TheList As System.Windows.Forms.ListBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents PKGList As System.Windows.Forms.ComboBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents AddShowButn As System.Windows.Forms.Button
	Friend WithEvents RemoveShowButn As System.Windows.Forms.Button
	Friend WithEvents RemoveShowPerfButn As System.Windows.Forms.Button
	Friend WithEvents ExitButn As System.Windows.Forms.Button
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents PerfList As System.Windows.Forms.ListBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents AddToPKG As System.Windows.Forms.Button
	Friend WithEvents SeatPlanList As System.Windows.Forms.ListBox
    Friend WithEvents showList As System.Windows.Forms.ComboBox
    Friend WithEvents HiddenList As System.Windows.Forms.ListBox
#End Region
End Class
