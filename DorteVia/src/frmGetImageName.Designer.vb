<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetImageName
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
        Me.ImageNameText = New System.Windows.Forms.TextBox()
        Me.BrowseButn = New System.Windows.Forms.Button()
        Me.OKButn = New System.Windows.Forms.Button()
        Me.CancelButn = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(441, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select the image file for the ticket's logo"
        '
        'ImageNameText
        '
        Me.ImageNameText.Location = New System.Drawing.Point(12, 35)
        Me.ImageNameText.Name = "ImageNameText"
        Me.ImageNameText.Size = New System.Drawing.Size(360, 20)
        Me.ImageNameText.TabIndex = 1
        '
        'BrowseButn
        '
        Me.BrowseButn.Location = New System.Drawing.Point(378, 33)
        Me.BrowseButn.Name = "BrowseButn"
        Me.BrowseButn.Size = New System.Drawing.Size(75, 23)
        Me.BrowseButn.TabIndex = 2
        Me.BrowseButn.Text = "Browse..."
        Me.BrowseButn.UseVisualStyleBackColor = True
        '
        'OKButn
        '
        Me.OKButn.Location = New System.Drawing.Point(297, 70)
        Me.OKButn.Name = "OKButn"
        Me.OKButn.Size = New System.Drawing.Size(75, 28)
        Me.OKButn.TabIndex = 3
        Me.OKButn.Text = "OK"
        Me.OKButn.UseVisualStyleBackColor = True
        '
        'CancelButn
        '
        Me.CancelButn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButn.Location = New System.Drawing.Point(378, 70)
        Me.CancelButn.Name = "CancelButn"
        Me.CancelButn.Size = New System.Drawing.Size(75, 28)
        Me.CancelButn.TabIndex = 4
        Me.CancelButn.Text = "Cancel"
        Me.CancelButn.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Images (*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.jpeg;*.gif;*.png|All Files (*.*)|*.*"
        Me.OpenFileDialog1.Title = "Select an Image"
        '
        'frmGetImageName
        '
        Me.AcceptButton = Me.OKButn
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelButn
        Me.ClientSize = New System.Drawing.Size(465, 110)
        Me.Controls.Add(Me.CancelButn)
        Me.Controls.Add(Me.OKButn)
        Me.Controls.Add(Me.BrowseButn)
        Me.Controls.Add(Me.ImageNameText)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGetImageName"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ticket Image"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageNameText As System.Windows.Forms.TextBox
    Friend WithEvents BrowseButn As System.Windows.Forms.Button
    Friend WithEvents OKButn As System.Windows.Forms.Button
    Friend WithEvents CancelButn As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
