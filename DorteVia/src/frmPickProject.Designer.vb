Partial Class frmPickProject
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents OKButn As System.Windows.Forms.Button
    Friend WithEvents CancelButn As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.OKButn = New System.Windows.Forms.Button
        Me.CancelButn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(13, 16)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(330, 212)
        Me.ListBox1.TabIndex = 0
        '
        'OKButn
        '
        Me.OKButn.BackColor = System.Drawing.SystemColors.Control
        Me.OKButn.Location = New System.Drawing.Point(259, 243)
        Me.OKButn.Name = "OKButn"
        Me.OKButn.Size = New System.Drawing.Size(82, 37)
        Me.OKButn.TabIndex = 1
        Me.OKButn.Text = "OK"
        '
        'CancelButn
        '
        Me.CancelButn.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButn.Location = New System.Drawing.Point(14, 243)
        Me.CancelButn.Name = "CancelButn"
        Me.CancelButn.Size = New System.Drawing.Size(82, 37)
        Me.CancelButn.TabIndex = 2
        Me.CancelButn.Text = "Cancel"
        '
        'frmPickProject
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(364, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.CancelButn)
        Me.Controls.Add(Me.OKButn)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "frmPickProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select a Project"
        Me.ResumeLayout(False)

    End Sub

End Class
