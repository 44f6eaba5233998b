Partial Class frmTicketEditor
    Inherits System.Windows.Forms.Form

    Friend WithEvents WidthText As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PosXLbl As System.Windows.Forms.Label
    Friend WithEvents PosYLbl As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LeftJustify As System.Windows.Forms.RadioButton
    Friend WithEvents CenterJustify As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SelectShape As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents OneTextObject As System.Windows.Forms.TextBox
    Friend WithEvents ENDVPFrameButn As System.Windows.Forms.Button
    Friend WithEvents VPFrame As System.Windows.Forms.Panel
    Friend WithEvents ViewPro1 As AxVIEWPR32Lib.AxViewPro
    Friend WithEvents TicketObjList As System.Windows.Forms.ComboBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents TicketOutline As System.Windows.Forms.Panel
    Friend WithEvents NudgeFrame As System.Windows.Forms.GroupBox
    Friend WithEvents HeightText As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
