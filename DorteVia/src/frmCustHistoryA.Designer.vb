<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustHistoryA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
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
    Friend WithEvents Infotext0 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext1 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext2 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext3 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext4 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext5 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext6 As System.Windows.Forms.TextBox
    Friend WithEvents Infotext9 As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents EXITButn As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SortByOpt0 As System.Windows.Forms.RadioButton
    Friend WithEvents SortByOpt1 As System.Windows.Forms.RadioButton
    Friend WithEvents SortByOpt2 As System.Windows.Forms.RadioButton
    Friend WithEvents SortByOpt3 As System.Windows.Forms.RadioButton
    Friend WithEvents SortByOpt4 As System.Windows.Forms.RadioButton
    Friend WithEvents SortByOpt5 As System.Windows.Forms.RadioButton
    Friend WithEvents CardNumText As System.Windows.Forms.TextBox
    Friend WithEvents ExpText As System.Windows.Forms.TextBox
    Friend WithEvents List1 As System.Windows.Forms.ListBox
    'REQUIRED BY THE WINDOWS FORM DESIGNER
    Private components As System.ComponentModel.IContainer

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustHistoryA))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Infotext9 = New System.Windows.Forms.TextBox
        Me.ExpText = New System.Windows.Forms.TextBox
        Me.CardNumText = New System.Windows.Forms.TextBox
        Me.Infotext6 = New System.Windows.Forms.TextBox
        Me.Infotext5 = New System.Windows.Forms.TextBox
        Me.Infotext4 = New System.Windows.Forms.TextBox
        Me.Infotext3 = New System.Windows.Forms.TextBox
        Me.Infotext2 = New System.Windows.Forms.TextBox
        Me.Infotext1 = New System.Windows.Forms.TextBox
        Me.Infotext0 = New System.Windows.Forms.TextBox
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
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.SortByOpt0 = New System.Windows.Forms.RadioButton
        Me.SortByOpt1 = New System.Windows.Forms.RadioButton
        Me.SortByOpt2 = New System.Windows.Forms.RadioButton
        Me.SortByOpt3 = New System.Windows.Forms.RadioButton
        Me.SortByOpt4 = New System.Windows.Forms.RadioButton
        Me.SortByOpt5 = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.List1 = New System.Windows.Forms.ListBox
        Me.EXITButn = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Infotext9)
        Me.Panel1.Controls.Add(Me.ExpText)
        Me.Panel1.Controls.Add(Me.CardNumText)
        Me.Panel1.Controls.Add(Me.Infotext6)
        Me.Panel1.Controls.Add(Me.Infotext5)
        Me.Panel1.Controls.Add(Me.Infotext4)
        Me.Panel1.Controls.Add(Me.Infotext3)
        Me.Panel1.Controls.Add(Me.Infotext2)
        Me.Panel1.Controls.Add(Me.Infotext1)
        Me.Panel1.Controls.Add(Me.Infotext0)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(839, 122)
        Me.Panel1.TabIndex = 0
        '
        'Infotext9
        '
        Me.Infotext9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext9.Location = New System.Drawing.Point(657, 88)
        Me.Infotext9.Name = "Infotext9"
        Me.Infotext9.Size = New System.Drawing.Size(170, 20)
        Me.Infotext9.TabIndex = 19
        '
        'ExpText
        '
        Me.ExpText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpText.Location = New System.Drawing.Point(658, 49)
        Me.ExpText.Name = "ExpText"
        Me.ExpText.Size = New System.Drawing.Size(49, 20)
        Me.ExpText.TabIndex = 18
        '
        'CardNumText
        '
        Me.CardNumText.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CardNumText.Location = New System.Drawing.Point(657, 24)
        Me.CardNumText.Name = "CardNumText"
        Me.CardNumText.Size = New System.Drawing.Size(125, 20)
        Me.CardNumText.TabIndex = 17
        '
        'Infotext6
        '
        Me.Infotext6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext6.Location = New System.Drawing.Point(318, 95)
        Me.Infotext6.Name = "Infotext6"
        Me.Infotext6.Size = New System.Drawing.Size(93, 20)
        Me.Infotext6.TabIndex = 16
        '
        'Infotext5
        '
        Me.Infotext5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext5.Location = New System.Drawing.Point(318, 72)
        Me.Infotext5.MaxLength = 2
        Me.Infotext5.Name = "Infotext5"
        Me.Infotext5.Size = New System.Drawing.Size(41, 20)
        Me.Infotext5.TabIndex = 15
        '
        'Infotext4
        '
        Me.Infotext4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext4.Location = New System.Drawing.Point(318, 49)
        Me.Infotext4.Name = "Infotext4"
        Me.Infotext4.Size = New System.Drawing.Size(189, 20)
        Me.Infotext4.TabIndex = 14
        '
        'Infotext3
        '
        Me.Infotext3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext3.Location = New System.Drawing.Point(318, 27)
        Me.Infotext3.Name = "Infotext3"
        Me.Infotext3.Size = New System.Drawing.Size(189, 20)
        Me.Infotext3.TabIndex = 13
        '
        'Infotext2
        '
        Me.Infotext2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext2.Location = New System.Drawing.Point(318, 5)
        Me.Infotext2.Name = "Infotext2"
        Me.Infotext2.Size = New System.Drawing.Size(189, 20)
        Me.Infotext2.TabIndex = 12
        '
        'Infotext1
        '
        Me.Infotext1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext1.Location = New System.Drawing.Point(85, 74)
        Me.Infotext1.Name = "Infotext1"
        Me.Infotext1.Size = New System.Drawing.Size(149, 20)
        Me.Infotext1.TabIndex = 11
        '
        'Infotext0
        '
        Me.Infotext0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Infotext0.Location = New System.Drawing.Point(86, 40)
        Me.Infotext0.Name = "Infotext0"
        Me.Infotext0.Size = New System.Drawing.Size(149, 20)
        Me.Infotext0.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(542, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(109, 23)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Email"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(542, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 23)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Expires"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(542, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 23)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Card Number"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(242, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(69, 23)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Zip"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(240, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 23)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "State"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(264, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "City"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(221, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 23)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Address"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(18, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "FIRST"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(29, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "LAST"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(10, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "This Customer"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Yellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(9, 137)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(840, 3)
        Me.Panel2.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(18, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Sort By..."
        '
        'SortByOpt0
        '
        Me.SortByOpt0.Checked = True
        Me.SortByOpt0.Location = New System.Drawing.Point(54, 171)
        Me.SortByOpt0.Name = "SortByOpt0"
        Me.SortByOpt0.Size = New System.Drawing.Size(15, 16)
        Me.SortByOpt0.TabIndex = 3
        Me.SortByOpt0.TabStop = True
        Me.SortByOpt0.Text = "RadioButton1"
        '
        'SortByOpt1
        '
        Me.SortByOpt1.Location = New System.Drawing.Point(129, 171)
        Me.SortByOpt1.Name = "SortByOpt1"
        Me.SortByOpt1.Size = New System.Drawing.Size(15, 16)
        Me.SortByOpt1.TabIndex = 4
        Me.SortByOpt1.Text = "RadioButton2"
        '
        'SortByOpt2
        '
        Me.SortByOpt2.Location = New System.Drawing.Point(224, 171)
        Me.SortByOpt2.Name = "SortByOpt2"
        Me.SortByOpt2.Size = New System.Drawing.Size(15, 16)
        Me.SortByOpt2.TabIndex = 5
        Me.SortByOpt2.Text = "RadioButton3"
        '
        'SortByOpt3
        '
        Me.SortByOpt3.Location = New System.Drawing.Point(392, 171)
        Me.SortByOpt3.Name = "SortByOpt3"
        Me.SortByOpt3.Size = New System.Drawing.Size(15, 16)
        Me.SortByOpt3.TabIndex = 6
        Me.SortByOpt3.Text = "RadioButton4"
        '
        'SortByOpt4
        '
        Me.SortByOpt4.Location = New System.Drawing.Point(598, 171)
        Me.SortByOpt4.Name = "SortByOpt4"
        Me.SortByOpt4.Size = New System.Drawing.Size(15, 16)
        Me.SortByOpt4.TabIndex = 7
        Me.SortByOpt4.Text = "RadioButton5"
        '
        'SortByOpt5
        '
        Me.SortByOpt5.Location = New System.Drawing.Point(732, 171)
        Me.SortByOpt5.Name = "SortByOpt5"
        Me.SortByOpt5.Size = New System.Drawing.Size(15, 16)
        Me.SortByOpt5.TabIndex = 8
        Me.SortByOpt5.Text = "RadioButton6"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Black
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(45, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(788, 17)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Date            Status               Seat                                     Show                                         Performance"
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.ItemHeight = 16
        Me.List1.Location = New System.Drawing.Point(45, 206)
        Me.List1.Name = "List1"
        Me.List1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.List1.Size = New System.Drawing.Size(783, 340)
        Me.List1.TabIndex = 10
        '
        'EXITButn
        '
        Me.EXITButn.Location = New System.Drawing.Point(773, 569)
        Me.EXITButn.Name = "EXITButn"
        Me.EXITButn.Size = New System.Drawing.Size(60, 30)
        Me.EXITButn.TabIndex = 11
        Me.EXITButn.Text = "EXIT"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(53, 210)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(782, 342)
        Me.Panel3.TabIndex = 12
        '
        'frmCustHistoryA
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(850, 607)
        Me.Controls.Add(Me.EXITButn)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.SortByOpt5)
        Me.Controls.Add(Me.SortByOpt4)
        Me.Controls.Add(Me.SortByOpt3)
        Me.Controls.Add(Me.SortByOpt2)
        Me.Controls.Add(Me.SortByOpt1)
        Me.Controls.Add(Me.SortByOpt0)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustHistoryA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Sales History"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
