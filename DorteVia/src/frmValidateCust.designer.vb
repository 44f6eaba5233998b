<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidateCust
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmValidateCust))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.ViewPro1 = New AxVIEWPR32Lib.AxViewPro
        Me.Button1 = New System.Windows.Forms.Button
        Me.PageLbl = New System.Windows.Forms.Label
        Me.PScroll = New System.Windows.Forms.HScrollBar
        Me.PrintButn = New System.Windows.Forms.Button
        Me.ExitButn = New System.Windows.Forms.Button
        Me.ZoomOUT = New System.Windows.Forms.Button
        Me.zoomIN = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Panel1.SuspendLayout()
        CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(837, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Choose the items to report on regarding questionable information stored for custo" & _
            "mers in the database"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.CheckBox4)
        Me.Panel1.Controls.Add(Me.CheckBox9)
        Me.Panel1.Controls.Add(Me.CheckBox8)
        Me.Panel1.Controls.Add(Me.CheckBox7)
        Me.Panel1.Controls.Add(Me.CheckBox6)
        Me.Panel1.Controls.Add(Me.CheckBox5)
        Me.Panel1.Controls.Add(Me.CheckBox3)
        Me.Panel1.Controls.Add(Me.CheckBox2)
        Me.Panel1.Controls.Add(Me.CheckBox1)
        Me.Panel1.Location = New System.Drawing.Point(19, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(711, 72)
        Me.Panel1.TabIndex = 1
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Checked = True
        Me.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox4.ForeColor = System.Drawing.Color.White
        Me.CheckBox4.Location = New System.Drawing.Point(3, 55)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(300, 17)
        Me.CheckBox4.TabIndex = 9
        Me.CheckBox4.Text = "(Completely Ignore Customers with Blank Email Addresses)"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.ForeColor = System.Drawing.Color.White
        Me.CheckBox9.Location = New System.Drawing.Point(555, 32)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox9.TabIndex = 8
        Me.CheckBox9.Text = "Credit Card Expired"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.ForeColor = System.Drawing.Color.White
        Me.CheckBox8.Location = New System.Drawing.Point(555, 9)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(116, 17)
        Me.CheckBox8.TabIndex = 7
        Me.CheckBox8.Text = "Missing Credit Card"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.ForeColor = System.Drawing.Color.White
        Me.CheckBox7.Location = New System.Drawing.Point(25, 9)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox7.TabIndex = 6
        Me.CheckBox7.Text = "No Last Name"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.ForeColor = System.Drawing.Color.White
        Me.CheckBox6.Location = New System.Drawing.Point(26, 32)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox6.TabIndex = 5
        Me.CheckBox6.Text = "No First Name"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.ForeColor = System.Drawing.Color.White
        Me.CheckBox5.Location = New System.Drawing.Point(198, 9)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "Telephone"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.ForeColor = System.Drawing.Color.White
        Me.CheckBox3.Location = New System.Drawing.Point(398, 9)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox3.TabIndex = 2
        Me.CheckBox3.Text = "Billing Address"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.ForeColor = System.Drawing.Color.White
        Me.CheckBox2.Location = New System.Drawing.Point(398, 32)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox2.TabIndex = 1
        Me.CheckBox2.Text = "Mailing Address"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.ForeColor = System.Drawing.Color.White
        Me.CheckBox1.Location = New System.Drawing.Point(198, 32)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Email Address"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ViewPro1
        '
        Me.ViewPro1.Enabled = True
        Me.ViewPro1.Location = New System.Drawing.Point(22, 118)
        Me.ViewPro1.Name = "ViewPro1"
        Me.ViewPro1.OcxState = CType(resources.GetObject("ViewPro1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ViewPro1.Size = New System.Drawing.Size(973, 484)
        Me.ViewPro1.TabIndex = 98
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(615, 615)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(98, 27)
        Me.Button1.TabIndex = 94
        Me.Button1.Text = "Print This Page"
        '
        'PageLbl
        '
        Me.PageLbl.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PageLbl.Location = New System.Drawing.Point(392, 644)
        Me.PageLbl.Name = "PageLbl"
        Me.PageLbl.Size = New System.Drawing.Size(160, 23)
        Me.PageLbl.TabIndex = 93
        Me.PageLbl.Text = " - PAGE  +"
        Me.PageLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.PageLbl.Visible = False
        '
        'PScroll
        '
        Me.PScroll.LargeChange = 1
        Me.PScroll.Location = New System.Drawing.Point(333, 615)
        Me.PScroll.Name = "PScroll"
        Me.PScroll.Size = New System.Drawing.Size(247, 23)
        Me.PScroll.TabIndex = 92
        Me.PScroll.Visible = False
        '
        'PrintButn
        '
        Me.PrintButn.Location = New System.Drawing.Point(196, 615)
        Me.PrintButn.Name = "PrintButn"
        Me.PrintButn.Size = New System.Drawing.Size(98, 27)
        Me.PrintButn.TabIndex = 91
        Me.PrintButn.Text = "Print All Pages"
        '
        'ExitButn
        '
        Me.ExitButn.Location = New System.Drawing.Point(911, 640)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(82, 33)
        Me.ExitButn.TabIndex = 90
        Me.ExitButn.Text = "EXIT"
        '
        'ZoomOUT
        '
        Me.ZoomOUT.Location = New System.Drawing.Point(965, 604)
        Me.ZoomOUT.Name = "ZoomOUT"
        Me.ZoomOUT.Size = New System.Drawing.Size(26, 26)
        Me.ZoomOUT.TabIndex = 89
        Me.ZoomOUT.Text = "-"
        '
        'zoomIN
        '
        Me.zoomIN.Location = New System.Drawing.Point(934, 605)
        Me.zoomIN.Name = "zoomIN"
        Me.zoomIN.Size = New System.Drawing.Size(26, 26)
        Me.zoomIN.TabIndex = 88
        Me.zoomIN.Text = "+"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(787, 63)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(82, 33)
        Me.Button2.TabIndex = 96
        Me.Button2.Text = "Run Report"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(17, 608)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(154, 21)
        Me.ProgressBar1.TabIndex = 97
        Me.ProgressBar1.Visible = False
        '
        'frmValidateCust
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1007, 679)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.ViewPro1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PageLbl)
        Me.Controls.Add(Me.PScroll)
        Me.Controls.Add(Me.PrintButn)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.ZoomOUT)
        Me.Controls.Add(Me.zoomIN)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmValidateCust"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Validate Customer Database Info "
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ViewPro1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PageLbl As System.Windows.Forms.Label
    Friend WithEvents PScroll As System.Windows.Forms.HScrollBar
    Friend WithEvents PrintButn As System.Windows.Forms.Button
    Friend WithEvents ExitButn As System.Windows.Forms.Button
    Friend WithEvents ZoomOUT As System.Windows.Forms.Button
    Friend WithEvents zoomIN As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents ViewPro1 As AxVIEWPR32Lib.AxViewPro
End Class
