Partial Public Class frmCoupons
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ActiveOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents RefreshButn As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents ActiveOpt3 As System.Windows.Forms.RadioButton
    Friend WithEvents ActiveOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PerfList As System.Windows.Forms.ListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents AddToCode As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ExpiresText As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents AmountOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents AmountOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents DollarSign As System.Windows.Forms.Label
    Friend WithEvents PercentSign As System.Windows.Forms.Label
    Friend WithEvents DiscAmountText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AppliesTo As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CodeNametext As System.Windows.Forms.TextBox
    Friend WithEvents AddNewCodeButn As System.Windows.Forms.Button
    Friend WithEvents DeactivateButn As System.Windows.Forms.Button
    Friend WithEvents DeleteButn As System.Windows.Forms.Button
    Friend WithEvents RemovePerfsButn As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DeleteButn = New System.Windows.Forms.Button
        Me.DeactivateButn = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.RefreshButn = New System.Windows.Forms.Button
        Me.ActiveOpt3 = New System.Windows.Forms.RadioButton
        Me.ActiveOpt2 = New System.Windows.Forms.RadioButton
        Me.ActiveOpt1 = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.AddNewCodeButn = New System.Windows.Forms.Button
        Me.CodeNametext = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.AppliesTo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.DiscAmountText = New System.Windows.Forms.TextBox
        Me.PercentSign = New System.Windows.Forms.Label
        Me.DollarSign = New System.Windows.Forms.Label
        Me.AmountOpt2 = New System.Windows.Forms.RadioButton
        Me.AmountOpt1 = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.ExpiresText = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RemovePerfsButn = New System.Windows.Forms.Button
        Me.AddToCode = New System.Windows.Forms.Button
        Me.PerfList = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ShowList = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ExitButn = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.RefreshButn)
        Me.GroupBox1.Controls.Add(Me.ActiveOpt3)
        Me.GroupBox1.Controls.Add(Me.ActiveOpt2)
        Me.GroupBox1.Controls.Add(Me.ActiveOpt1)
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(23, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(342, 442)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Discount Code Database"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Red
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DeleteButn)
        Me.Panel1.Controls.Add(Me.DeactivateButn)
        Me.Panel1.Location = New System.Drawing.Point(18, 371)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(157, 63)
        Me.Panel1.TabIndex = 6
        '
        'DeleteButn
        '
        Me.DeleteButn.BackColor = System.Drawing.SystemColors.Control
        Me.DeleteButn.ForeColor = System.Drawing.Color.Black
        Me.DeleteButn.Location = New System.Drawing.Point(5, 33)
        Me.DeleteButn.Name = "DeleteButn"
        Me.DeleteButn.Size = New System.Drawing.Size(147, 25)
        Me.DeleteButn.TabIndex = 1
        Me.DeleteButn.Text = "Delete Selections"
        '
        'DeactivateButn
        '
        Me.DeactivateButn.BackColor = System.Drawing.SystemColors.Control
        Me.DeactivateButn.ForeColor = System.Drawing.Color.Black
        Me.DeactivateButn.Location = New System.Drawing.Point(5, 5)
        Me.DeactivateButn.Name = "DeactivateButn"
        Me.DeactivateButn.Size = New System.Drawing.Size(147, 25)
        Me.DeactivateButn.TabIndex = 0
        Me.DeactivateButn.Text = "Deactivate Selections"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(203, 28)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Select from the list below to modify its Show/Performance list on the right..."
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ItemHeight = 14
        Me.ListBox1.Location = New System.Drawing.Point(14, 81)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(311, 284)
        Me.ListBox1.TabIndex = 4
        '
        'RefreshButn
        '
        Me.RefreshButn.BackColor = System.Drawing.SystemColors.Control
        Me.RefreshButn.ForeColor = System.Drawing.Color.Black
        Me.RefreshButn.Location = New System.Drawing.Point(249, 52)
        Me.RefreshButn.Name = "RefreshButn"
        Me.RefreshButn.Size = New System.Drawing.Size(75, 25)
        Me.RefreshButn.TabIndex = 3
        Me.RefreshButn.Text = "Refresh"
        '
        'ActiveOpt3
        '
        Me.ActiveOpt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveOpt3.Location = New System.Drawing.Point(148, 56)
        Me.ActiveOpt3.Name = "ActiveOpt3"
        Me.ActiveOpt3.Size = New System.Drawing.Size(66, 17)
        Me.ActiveOpt3.TabIndex = 2
        Me.ActiveOpt3.Text = "Expired"
        '
        'ActiveOpt2
        '
        Me.ActiveOpt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveOpt2.Location = New System.Drawing.Point(80, 56)
        Me.ActiveOpt2.Name = "ActiveOpt2"
        Me.ActiveOpt2.Size = New System.Drawing.Size(66, 17)
        Me.ActiveOpt2.TabIndex = 1
        Me.ActiveOpt2.Text = "Inactive"
        '
        'ActiveOpt1
        '
        Me.ActiveOpt1.Checked = True
        Me.ActiveOpt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActiveOpt1.Location = New System.Drawing.Point(20, 56)
        Me.ActiveOpt1.Name = "ActiveOpt1"
        Me.ActiveOpt1.Size = New System.Drawing.Size(66, 17)
        Me.ActiveOpt1.TabIndex = 0
        Me.ActiveOpt1.TabStop = True
        Me.ActiveOpt1.Text = "Active"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Controls.Add(Me.Panel2)
        Me.GroupBox2.Controls.Add(Me.PerfList)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ShowList)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Location = New System.Drawing.Point(375, 16)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(342, 443)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Code Management"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.AddNewCodeButn)
        Me.Panel3.Controls.Add(Me.CodeNametext)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.AppliesTo)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.DiscAmountText)
        Me.Panel3.Controls.Add(Me.PercentSign)
        Me.Panel3.Controls.Add(Me.DollarSign)
        Me.Panel3.Controls.Add(Me.AmountOpt2)
        Me.Panel3.Controls.Add(Me.AmountOpt1)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.ExpiresText)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(25, 276)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(293, 155)
        Me.Panel3.TabIndex = 14
        '
        'AddNewCodeButn
        '
        Me.AddNewCodeButn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AddNewCodeButn.ForeColor = System.Drawing.Color.Black
        Me.AddNewCodeButn.Location = New System.Drawing.Point(197, 128)
        Me.AddNewCodeButn.Name = "AddNewCodeButn"
        Me.AddNewCodeButn.Size = New System.Drawing.Size(89, 22)
        Me.AddNewCodeButn.TabIndex = 27
        Me.AddNewCodeButn.Text = "Add New Code"
        '
        'CodeNametext
        '
        Me.CodeNametext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CodeNametext.Location = New System.Drawing.Point(95, 129)
        Me.CodeNametext.Name = "CodeNametext"
        Me.CodeNametext.Size = New System.Drawing.Size(96, 20)
        Me.CodeNametext.TabIndex = 4
        Me.CodeNametext.Text = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(6, 132)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Discount Code"
        '
        'AppliesTo
        '
        Me.AppliesTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AppliesTo.Location = New System.Drawing.Point(200, 96)
        Me.AppliesTo.Name = "AppliesTo"
        Me.AppliesTo.Size = New System.Drawing.Size(86, 22)
        Me.AppliesTo.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(81, 101)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(115, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Discount Applies To"
        '
        'DiscAmountText
        '
        Me.DiscAmountText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscAmountText.Location = New System.Drawing.Point(115, 71)
        Me.DiscAmountText.Name = "DiscAmountText"
        Me.DiscAmountText.Size = New System.Drawing.Size(63, 20)
        Me.DiscAmountText.TabIndex = 2
        Me.DiscAmountText.Text = ""
        '
        'PercentSign
        '
        Me.PercentSign.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentSign.ForeColor = System.Drawing.Color.Black
        Me.PercentSign.Location = New System.Drawing.Point(181, 73)
        Me.PercentSign.Name = "PercentSign"
        Me.PercentSign.Size = New System.Drawing.Size(12, 14)
        Me.PercentSign.TabIndex = 21
        Me.PercentSign.Text = "%"
        Me.PercentSign.Visible = False
        '
        'DollarSign
        '
        Me.DollarSign.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DollarSign.ForeColor = System.Drawing.Color.Black
        Me.DollarSign.Location = New System.Drawing.Point(100, 72)
        Me.DollarSign.Name = "DollarSign"
        Me.DollarSign.Size = New System.Drawing.Size(12, 14)
        Me.DollarSign.TabIndex = 20
        Me.DollarSign.Text = "$"
        '
        'AmountOpt2
        '
        Me.AmountOpt2.ForeColor = System.Drawing.Color.Black
        Me.AmountOpt2.Location = New System.Drawing.Point(148, 52)
        Me.AmountOpt2.Name = "AmountOpt2"
        Me.AmountOpt2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AmountOpt2.Size = New System.Drawing.Size(63, 15)
        Me.AmountOpt2.TabIndex = 19
        Me.AmountOpt2.Text = "Percent"
        '
        'AmountOpt1
        '
        Me.AmountOpt1.Checked = True
        Me.AmountOpt1.ForeColor = System.Drawing.Color.Black
        Me.AmountOpt1.Location = New System.Drawing.Point(80, 51)
        Me.AmountOpt1.Name = "AmountOpt1"
        Me.AmountOpt1.Size = New System.Drawing.Size(54, 15)
        Me.AmountOpt1.TabIndex = 18
        Me.AmountOpt1.TabStop = True
        Me.AmountOpt1.Text = "Fixed"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Discount Amount"
        '
        'ExpiresText
        '
        Me.ExpiresText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpiresText.Location = New System.Drawing.Point(221, 4)
        Me.ExpiresText.Name = "ExpiresText"
        Me.ExpiresText.Size = New System.Drawing.Size(63, 20)
        Me.ExpiresText.TabIndex = 1
        Me.ExpiresText.Text = ""
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.LightGray
        Me.Label5.Location = New System.Drawing.Point(224, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "MM/DD/YY"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(100, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Code Expiration Date:"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RemovePerfsButn)
        Me.Panel2.Controls.Add(Me.AddToCode)
        Me.Panel2.Location = New System.Drawing.Point(20, 196)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(308, 64)
        Me.Panel2.TabIndex = 10
        '
        'RemovePerfsButn
        '
        Me.RemovePerfsButn.BackColor = System.Drawing.SystemColors.Control
        Me.RemovePerfsButn.ForeColor = System.Drawing.Color.Black
        Me.RemovePerfsButn.Location = New System.Drawing.Point(4, 35)
        Me.RemovePerfsButn.Name = "RemovePerfsButn"
        Me.RemovePerfsButn.Size = New System.Drawing.Size(299, 23)
        Me.RemovePerfsButn.TabIndex = 1
        Me.RemovePerfsButn.Text = "Remove  Performances Selected Above From This Code"
        '
        'AddToCode
        '
        Me.AddToCode.BackColor = System.Drawing.SystemColors.Control
        Me.AddToCode.ForeColor = System.Drawing.Color.Black
        Me.AddToCode.Location = New System.Drawing.Point(4, 6)
        Me.AddToCode.Name = "AddToCode"
        Me.AddToCode.Size = New System.Drawing.Size(299, 23)
        Me.AddToCode.TabIndex = 0
        Me.AddToCode.Text = "Update This Code with the Selected Performances"
        '
        'PerfList
        '
        Me.PerfList.ItemHeight = 14
        Me.PerfList.Location = New System.Drawing.Point(14, 92)
        Me.PerfList.Name = "PerfList"
        Me.PerfList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.PerfList.Size = New System.Drawing.Size(319, 102)
        Me.PerfList.TabIndex = 0
        Me.PerfList.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(14, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Performances..."
        '
        'ShowList
        '
        Me.ShowList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShowList.Location = New System.Drawing.Point(11, 45)
        Me.ShowList.Name = "ShowList"
        Me.ShowList.Size = New System.Drawing.Size(324, 22)
        Me.ShowList.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Shows..."
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExitButn.Location = New System.Drawing.Point(621, 469)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(98, 32)
        Me.ExitButn.TabIndex = 2
        Me.ExitButn.Text = "Exit"
        '
        'frmCoupons
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(731, 506)
        Me.ControlBox = False
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmCoupons"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Discount Code Management"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
