<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPKGTextFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPKGTextFile))
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtList = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.OKButn = New System.Windows.Forms.Button
        Me.createButn = New System.Windows.Forms.Button
        Me.cancelButn = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.expandButn = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(561, 63)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtList
        '
        Me.txtList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtList.Location = New System.Drawing.Point(36, 122)
        Me.txtList.Multiline = True
        Me.txtList.Name = "txtList"
        Me.txtList.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtList.Size = New System.Drawing.Size(518, 183)
        Me.txtList.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(33, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Packages Text File Contents..."
        '
        'OKButn
        '
        Me.OKButn.Location = New System.Drawing.Point(25, 361)
        Me.OKButn.Name = "OKButn"
        Me.OKButn.Size = New System.Drawing.Size(85, 31)
        Me.OKButn.TabIndex = 3
        Me.OKButn.Text = "Save and Exit"
        Me.OKButn.UseVisualStyleBackColor = True
        '
        'createButn
        '
        Me.createButn.Location = New System.Drawing.Point(339, 311)
        Me.createButn.Name = "createButn"
        Me.createButn.Size = New System.Drawing.Size(215, 23)
        Me.createButn.TabIndex = 4
        Me.createButn.Text = "Create Package Text"
        Me.createButn.UseVisualStyleBackColor = True
        '
        'cancelButn
        '
        Me.cancelButn.Location = New System.Drawing.Point(469, 361)
        Me.cancelButn.Name = "cancelButn"
        Me.cancelButn.Size = New System.Drawing.Size(85, 31)
        Me.cancelButn.TabIndex = 5
        Me.cancelButn.Text = "Cancel"
        Me.cancelButn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Me.expandButn)
        Me.GroupBox1.Location = New System.Drawing.Point(36, 311)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 44)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Read Me..."
        '
        'expandButn
        '
        Me.expandButn.Location = New System.Drawing.Point(65, 13)
        Me.expandButn.Name = "expandButn"
        Me.expandButn.Size = New System.Drawing.Size(136, 24)
        Me.expandButn.TabIndex = 0
        Me.expandButn.Text = "Expand"
        Me.expandButn.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(18, 47)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(520, 244)
        Me.ListBox1.TabIndex = 1
        '
        'frmPKGTextFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 417)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cancelButn)
        Me.Controls.Add(Me.createButn)
        Me.Controls.Add(Me.OKButn)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtList)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPKGTextFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create the 'Packages' text file"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtList As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OKButn As System.Windows.Forms.Button
    Friend WithEvents createButn As System.Windows.Forms.Button
    Friend WithEvents cancelButn As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents expandButn As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
