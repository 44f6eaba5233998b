<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemoveHolds
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CancelButn As System.Windows.Forms.Button
    Friend WithEvents OKButn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ALLButn As System.Windows.Forms.Button
    Friend WithEvents NoneButn As System.Windows.Forms.Button
    Friend WithEvents ListBox As System.Windows.Forms.CheckedListBox
    Friend WithEvents HiddenList As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CancelButn = New System.Windows.Forms.Button
        Me.OKButn = New System.Windows.Forms.Button
        Me.ListBox = New System.Windows.Forms.CheckedListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ALLButn = New System.Windows.Forms.Button
        Me.NoneButn = New System.Windows.Forms.Button
        Me.HiddenList = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(4, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(505, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The list below indicates which seats have been found to be on ""TEMP HOLD"""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(7, 492)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(505, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Check those you wish to return to AVAILABLE, then click 'OK'"
        '
        'CancelButn
        '
        Me.CancelButn.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButn.Location = New System.Drawing.Point(7, 544)
        Me.CancelButn.Name = "CancelButn"
        Me.CancelButn.Size = New System.Drawing.Size(89, 27)
        Me.CancelButn.TabIndex = 2
        Me.CancelButn.Text = "Cancel"
        '
        'OKButn
        '
        Me.OKButn.BackColor = System.Drawing.SystemColors.Control
        Me.OKButn.Location = New System.Drawing.Point(488, 544)
        Me.OKButn.Name = "OKButn"
        Me.OKButn.Size = New System.Drawing.Size(89, 27)
        Me.OKButn.TabIndex = 3
        Me.OKButn.Text = "OK"
        '
        'ListBox
        '
        Me.ListBox.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox.Location = New System.Drawing.Point(14, 80)
        Me.ListBox.Name = "ListBox"
        Me.ListBox.Size = New System.Drawing.Size(557, 361)
        Me.ListBox.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(37, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(569, 24)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "SHOW                                    PERFORMANCE                                          SEATS"
        '
        'ALLButn
        '
        Me.ALLButn.BackColor = System.Drawing.SystemColors.Control
        Me.ALLButn.Location = New System.Drawing.Point(16, 448)
        Me.ALLButn.Name = "ALLButn"
        Me.ALLButn.Size = New System.Drawing.Size(95, 23)
        Me.ALLButn.TabIndex = 6
        Me.ALLButn.Text = "Select All"
        '
        'NoneButn
        '
        Me.NoneButn.BackColor = System.Drawing.SystemColors.Control
        Me.NoneButn.Location = New System.Drawing.Point(477, 448)
        Me.NoneButn.Name = "NoneButn"
        Me.NoneButn.Size = New System.Drawing.Size(95, 23)
        Me.NoneButn.TabIndex = 7
        Me.NoneButn.Text = "Select None"
        '
        'HiddenList
        '
        Me.HiddenList.Location = New System.Drawing.Point(250, 538)
        Me.HiddenList.Name = "HiddenList"
        Me.HiddenList.Size = New System.Drawing.Size(102, 4)
        Me.HiddenList.TabIndex = 8
        Me.HiddenList.Visible = False
        '
        'frmRemoveHolds
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(585, 581)
        Me.ControlBox = False
        Me.Controls.Add(Me.HiddenList)
        Me.Controls.Add(Me.NoneButn)
        Me.Controls.Add(Me.ALLButn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox)
        Me.Controls.Add(Me.OKButn)
        Me.Controls.Add(Me.CancelButn)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmRemoveHolds"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fix up the TEMP HOLDs"
        Me.ResumeLayout(False)

    End Sub

End Class
