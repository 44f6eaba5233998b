<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportAdmin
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TransGrid = New System.Windows.Forms.DataGridView()
        Me.ExitButn = New System.Windows.Forms.Button()
        CType(Me.TransGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(750, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Transaction Log (newest first)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TransGrid
        '
        Me.TransGrid.AllowUserToAddRows = False
        Me.TransGrid.AllowUserToDeleteRows = False
        Me.TransGrid.Location = New System.Drawing.Point(22, 40)
        Me.TransGrid.Name = "TransGrid"
        Me.TransGrid.ReadOnly = True
        Me.TransGrid.Size = New System.Drawing.Size(739, 360)
        Me.TransGrid.TabIndex = 1
        '
        'ExitButn
        '
        Me.ExitButn.Location = New System.Drawing.Point(678, 409)
        Me.ExitButn.Name = "ExitButn"
        Me.ExitButn.Size = New System.Drawing.Size(83, 30)
        Me.ExitButn.TabIndex = 2
        Me.ExitButn.Text = "EXIT"
        Me.ExitButn.UseVisualStyleBackColor = True
        '
        'frmReportAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(793, 451)
        Me.Controls.Add(Me.ExitButn)
        Me.Controls.Add(Me.TransGrid)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmReportAdmin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transaction Log Reports"
        CType(Me.TransGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TransGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ExitButn As System.Windows.Forms.Button
End Class
