<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInternet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ExitButn As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ExitButn = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Savebutn = New System.Windows.Forms.Button
        Me.PerfList = New System.Windows.Forms.CheckedListBox
        Me.ShowList = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.SendButn = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ExitButn
        '
        Me.ExitButn.BackColor = System.Drawing.SystemColors.Control
        Me.ExitButn.Location = New System.Drawing.Point(897, 638)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(82, 32)
        Me.ExitButn.TabIndex = 0
        Me.ExitButn.Text = "Exit"
        Me.ExitButn.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(351, 587)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "(Changes will take effect on the internet immediately)"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Savebutn)
        Me.Panel1.Controls.Add(Me.PerfList)
        Me.Panel1.Controls.Add(Me.ShowList)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(180, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(642, 383)
        Me.Panel1.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(126, 261)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(376, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "'Checked' Performaces will be enabled for internet sale"
        '
        'Savebutn
        '
        Me.Savebutn.BackColor = System.Drawing.SystemColors.Control
        Me.Savebutn.Location = New System.Drawing.Point(167, 290)
        Me.Savebutn.Name = "Savebutn"
        Me.Savebutn.Size = New System.Drawing.Size(303, 26)
        Me.Savebutn.TabIndex = 9
        Me.Savebutn.Text = "Save Changes to this Show's Performances"
        Me.Savebutn.UseVisualStyleBackColor = False
        '
        'PerfList
        '
        Me.PerfList.Location = New System.Drawing.Point(125, 73)
        Me.PerfList.Name = "PerfList"
        Me.PerfList.Size = New System.Drawing.Size(382, 184)
        Me.PerfList.TabIndex = 8
        '
        'ShowList
        '
        Me.ShowList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShowList.Location = New System.Drawing.Point(125, 34)
        Me.ShowList.Name = "ShowList"
        Me.ShowList.Size = New System.Drawing.Size(378, 21)
        Me.ShowList.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Yellow
        Me.Label4.Location = New System.Drawing.Point(4, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(287, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Choose a Show to retrieve the Performance list"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Yellow
        Me.Label2.Location = New System.Drawing.Point(162, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(331, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Changes MUST BE SAVED on a show-by-show basis"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(5, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 91)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Note that some performances may already be unchecked because they are over."
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Lime
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Location = New System.Drawing.Point(180, 453)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(219, 37)
        Me.Panel2.TabIndex = 5
        '
        'CheckBox1
        '
        Me.CheckBox1.BackColor = System.Drawing.Color.White
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(10, 7)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(202, 25)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "Internet Sales Are ENABLED"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'SendButn
        '
        Me.SendButn.BackColor = System.Drawing.SystemColors.Control
        Me.SendButn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SendButn.Location = New System.Drawing.Point(324, 547)
        Me.SendButn.Name = "SendButn"
        Me.SendButn.Size = New System.Drawing.Size(361, 31)
        Me.SendButn.TabIndex = 6
        Me.SendButn.Text = "Send changes to the ""ZALVINIA Internet Sales Monitor"""
        Me.SendButn.UseVisualStyleBackColor = False
        '
        'frmInternet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1013, 696)
        Me.ControlBox = False
        Me.Controls.Add(Me.SendButn)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ExitButn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInternet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "frmInternet"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PerfList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Savebutn As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SendButn As System.Windows.Forms.Button
End Class
