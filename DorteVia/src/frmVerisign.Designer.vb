<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerisign
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CancelButn As System.Windows.Forms.Button
    Friend WithEvents SaveButn As System.Windows.Forms.Button
    Friend WithEvents HText As System.Windows.Forms.TextBox
    Friend WithEvents HPText As System.Windows.Forms.TextBox
    Friend WithEvents UNametext As System.Windows.Forms.TextBox
    Friend WithEvents PWordText As System.Windows.Forms.TextBox
    Friend WithEvents PartnerText As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CancelButn = New System.Windows.Forms.Button()
        Me.SaveButn = New System.Windows.Forms.Button()
        Me.HText = New System.Windows.Forms.TextBox()
        Me.HPText = New System.Windows.Forms.TextBox()
        Me.UNametext = New System.Windows.Forms.TextBox()
        Me.PWordText = New System.Windows.Forms.TextBox()
        Me.PartnerText = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(13, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Host Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(13, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Host Port Number"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(13, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 25)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Username"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(13, 117)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 25)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Password"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(13, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 25)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Partner"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CancelButn
        '
        Me.CancelButn.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButn.Location = New System.Drawing.Point(8, 195)
        Me.CancelButn.Name = "CancelButn"
        Me.CancelButn.Size = New System.Drawing.Size(89, 28)
        Me.CancelButn.TabIndex = 6
        Me.CancelButn.Text = "Cancel"
        '
        'SaveButn
        '
        Me.SaveButn.BackColor = System.Drawing.SystemColors.Control
        Me.SaveButn.Location = New System.Drawing.Point(335, 197)
        Me.SaveButn.Name = "SaveButn"
        Me.SaveButn.Size = New System.Drawing.Size(89, 28)
        Me.SaveButn.TabIndex = 7
        Me.SaveButn.Text = "Save and Exit"
        '
        'HText
        '
        Me.HText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HText.Location = New System.Drawing.Point(149, 24)
        Me.HText.Name = "HText"
        Me.HText.Size = New System.Drawing.Size(242, 22)
        Me.HText.TabIndex = 0
        Me.HText.Text = ""
        '
        'HPText
        '
        Me.HPText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HPText.Location = New System.Drawing.Point(149, 54)
        Me.HPText.Name = "HPText"
        Me.HPText.Size = New System.Drawing.Size(242, 22)
        Me.HPText.TabIndex = 1
        Me.HPText.Text = ""
        '
        'UNametext
        '
        Me.UNametext.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UNametext.Location = New System.Drawing.Point(149, 88)
        Me.UNametext.Name = "UNametext"
        Me.UNametext.Size = New System.Drawing.Size(242, 22)
        Me.UNametext.TabIndex = 2
        Me.UNametext.Text = ""
        '
        'PWordText
        '
        Me.PWordText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWordText.Location = New System.Drawing.Point(149, 118)
        Me.PWordText.Name = "PWordText"
        Me.PWordText.Size = New System.Drawing.Size(242, 22)
        Me.PWordText.TabIndex = 3
        Me.PWordText.Text = ""
        '
        'PartnerText
        '
        Me.PartnerText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartnerText.Location = New System.Drawing.Point(149, 152)
        Me.PartnerText.Name = "PartnerText"
        Me.PartnerText.Size = New System.Drawing.Size(242, 22)
        Me.PartnerText.TabIndex = 4
        Me.PartnerText.Text = ""
        '
        'frmVerisign
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Navy
        Me.ClientSize = New System.Drawing.Size(428, 231)
        Me.ControlBox = False
        Me.Controls.Add(Me.PartnerText)
        Me.Controls.Add(Me.PWordText)
        Me.Controls.Add(Me.UNametext)
        Me.Controls.Add(Me.HPText)
        Me.Controls.Add(Me.HText)
        Me.Controls.Add(Me.SaveButn)
        Me.Controls.Add(Me.CancelButn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmVerisign"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Credit Card Authorization Conection Info"
        Me.ResumeLayout(False)

    End Sub
End Class
