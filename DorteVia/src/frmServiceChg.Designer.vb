<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmServiceChg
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
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents RemoveButn As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents NewCardText As System.Windows.Forms.TextBox
    Friend WithEvents ChargeOpt As System.Windows.Forms.RadioButton
    Friend WithEvents ChargeOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents ChrgText As System.Windows.Forms.TextBox
    Friend WithEvents whichLbl0 As System.Windows.Forms.Label
    Friend WithEvents Use_CID_Chk As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents OKButn As System.Windows.Forms.Button
    Friend WithEvents CancelButn As System.Windows.Forms.Button
    Friend WithEvents AddNewButn As System.Windows.Forms.Button
    Friend WithEvents ClrButn As System.Windows.Forms.Button
    Friend WithEvents ChargeOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents whichLbl1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.RemoveButn = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChargeOpt2 = New System.Windows.Forms.RadioButton
        Me.ClrButn = New System.Windows.Forms.Button
        Me.AddNewButn = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Use_CID_Chk = New System.Windows.Forms.CheckBox
        Me.whichLbl1 = New System.Windows.Forms.Label
        Me.whichLbl0 = New System.Windows.Forms.Label
        Me.ChrgText = New System.Windows.Forms.TextBox
        Me.ChargeOpt1 = New System.Windows.Forms.RadioButton
        Me.ChargeOpt = New System.Windows.Forms.RadioButton
        Me.NewCardText = New System.Windows.Forms.TextBox
        Me.OKButn = New System.Windows.Forms.Button
        Me.CancelButn = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Current Cards and Charges"
        '
        'List1
        '
        Me.List1.BackColor = System.Drawing.SystemColors.Window
        Me.List1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(44, 79)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(333, 196)
        Me.List1.TabIndex = 1
        Me.List1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(43, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(332, 22)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "NAME                                       Chrg          Use CSC"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(46, 281)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 31)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Double-Click an item to modify its values"
        '
        'RemoveButn
        '
        Me.RemoveButn.BackColor = System.Drawing.SystemColors.Control
        Me.RemoveButn.Location = New System.Drawing.Point(219, 283)
        Me.RemoveButn.Name = "RemoveButn"
        Me.RemoveButn.Size = New System.Drawing.Size(157, 27)
        Me.RemoveButn.TabIndex = 4
        Me.RemoveButn.Text = "Remove hilighted items"
        Me.RemoveButn.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.ChargeOpt2)
        Me.Panel1.Controls.Add(Me.ClrButn)
        Me.Panel1.Controls.Add(Me.AddNewButn)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Use_CID_Chk)
        Me.Panel1.Controls.Add(Me.whichLbl1)
        Me.Panel1.Controls.Add(Me.whichLbl0)
        Me.Panel1.Controls.Add(Me.ChrgText)
        Me.Panel1.Controls.Add(Me.ChargeOpt1)
        Me.Panel1.Controls.Add(Me.ChargeOpt)
        Me.Panel1.Controls.Add(Me.NewCardText)
        Me.Panel1.Location = New System.Drawing.Point(27, 329)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(364, 137)
        Me.Panel1.TabIndex = 5
        '
        'ChargeOpt2
        '
        Me.ChargeOpt2.BackColor = System.Drawing.Color.Navy
        Me.ChargeOpt2.ForeColor = System.Drawing.Color.White
        Me.ChargeOpt2.Location = New System.Drawing.Point(221, 24)
        Me.ChargeOpt2.Name = "ChargeOpt2"
        Me.ChargeOpt2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChargeOpt2.Size = New System.Drawing.Size(116, 16)
        Me.ChargeOpt2.TabIndex = 11
        Me.ChargeOpt2.Text = "Flat Fee/Sale"
        Me.ChargeOpt2.UseVisualStyleBackColor = False
        '
        'ClrButn
        '
        Me.ClrButn.BackColor = System.Drawing.SystemColors.Control
        Me.ClrButn.Location = New System.Drawing.Point(6, 108)
        Me.ClrButn.Name = "ClrButn"
        Me.ClrButn.Size = New System.Drawing.Size(91, 20)
        Me.ClrButn.TabIndex = 10
        Me.ClrButn.Text = "Clear Entry"
        Me.ClrButn.UseVisualStyleBackColor = False
        '
        'AddNewButn
        '
        Me.AddNewButn.BackColor = System.Drawing.SystemColors.Control
        Me.AddNewButn.ForeColor = System.Drawing.Color.Black
        Me.AddNewButn.Location = New System.Drawing.Point(207, 98)
        Me.AddNewButn.Name = "AddNewButn"
        Me.AddNewButn.Size = New System.Drawing.Size(147, 28)
        Me.AddNewButn.TabIndex = 9
        Me.AddNewButn.Text = "Add New Card"
        Me.AddNewButn.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(198, 31)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "This is the 3 or 4 digit number printed on the back of the credit card"
        '
        'Use_CID_Chk
        '
        Me.Use_CID_Chk.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Use_CID_Chk.ForeColor = System.Drawing.Color.White
        Me.Use_CID_Chk.Location = New System.Drawing.Point(8, 32)
        Me.Use_CID_Chk.Name = "Use_CID_Chk"
        Me.Use_CID_Chk.Size = New System.Drawing.Size(197, 17)
        Me.Use_CID_Chk.TabIndex = 6
        Me.Use_CID_Chk.TabStop = False
        Me.Use_CID_Chk.Text = "Ask for 'Card Security Code' ?"
        '
        'whichLbl1
        '
        Me.whichLbl1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.whichLbl1.ForeColor = System.Drawing.Color.White
        Me.whichLbl1.Location = New System.Drawing.Point(323, 67)
        Me.whichLbl1.Name = "whichLbl1"
        Me.whichLbl1.Size = New System.Drawing.Size(14, 13)
        Me.whichLbl1.TabIndex = 5
        Me.whichLbl1.Text = "%"
        Me.whichLbl1.Visible = False
        '
        'whichLbl0
        '
        Me.whichLbl0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.whichLbl0.ForeColor = System.Drawing.Color.White
        Me.whichLbl0.Location = New System.Drawing.Point(257, 65)
        Me.whichLbl0.Name = "whichLbl0"
        Me.whichLbl0.Size = New System.Drawing.Size(10, 13)
        Me.whichLbl0.TabIndex = 4
        Me.whichLbl0.Text = "$"
        '
        'ChrgText
        '
        Me.ChrgText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChrgText.Location = New System.Drawing.Point(273, 62)
        Me.ChrgText.Name = "ChrgText"
        Me.ChrgText.Size = New System.Drawing.Size(45, 22)
        Me.ChrgText.TabIndex = 0
        '
        'ChargeOpt1
        '
        Me.ChargeOpt1.BackColor = System.Drawing.Color.Navy
        Me.ChargeOpt1.ForeColor = System.Drawing.Color.White
        Me.ChargeOpt1.Location = New System.Drawing.Point(274, 39)
        Me.ChargeOpt1.Name = "ChargeOpt1"
        Me.ChargeOpt1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChargeOpt1.Size = New System.Drawing.Size(63, 17)
        Me.ChargeOpt1.TabIndex = 2
        Me.ChargeOpt1.Text = "Percent"
        Me.ChargeOpt1.UseVisualStyleBackColor = False
        '
        'ChargeOpt
        '
        Me.ChargeOpt.BackColor = System.Drawing.Color.Navy
        Me.ChargeOpt.Checked = True
        Me.ChargeOpt.ForeColor = System.Drawing.Color.White
        Me.ChargeOpt.Location = New System.Drawing.Point(221, 8)
        Me.ChargeOpt.Name = "ChargeOpt"
        Me.ChargeOpt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChargeOpt.Size = New System.Drawing.Size(116, 16)
        Me.ChargeOpt.TabIndex = 1
        Me.ChargeOpt.TabStop = True
        Me.ChargeOpt.Text = "Flat Fee/Ticket"
        Me.ChargeOpt.UseVisualStyleBackColor = False
        '
        'NewCardText
        '
        Me.NewCardText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewCardText.Location = New System.Drawing.Point(1, 3)
        Me.NewCardText.Name = "NewCardText"
        Me.NewCardText.Size = New System.Drawing.Size(205, 22)
        Me.NewCardText.TabIndex = 0
        Me.NewCardText.TabStop = False
        '
        'OKButn
        '
        Me.OKButn.BackColor = System.Drawing.SystemColors.Control
        Me.OKButn.Location = New System.Drawing.Point(272, 476)
        Me.OKButn.Name = "OKButn"
        Me.OKButn.Size = New System.Drawing.Size(119, 31)
        Me.OKButn.TabIndex = 6
        Me.OKButn.Text = "Save and Exit"
        Me.OKButn.UseVisualStyleBackColor = False
        '
        'CancelButn
        '
        Me.CancelButn.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButn.Location = New System.Drawing.Point(28, 476)
        Me.CancelButn.Name = "CancelButn"
        Me.CancelButn.Size = New System.Drawing.Size(80, 31)
        Me.CancelButn.TabIndex = 7
        Me.CancelButn.Text = "Cancel"
        Me.CancelButn.UseVisualStyleBackColor = False
        '
        'frmServiceChg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(422, 514)
        Me.ControlBox = False
        Me.Controls.Add(Me.CancelButn)
        Me.Controls.Add(Me.OKButn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RemoveButn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmServiceChg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Service Charges"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
