Partial Class frmShows
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents proofButn As System.Windows.Forms.Button
    Friend WithEvents RemoveShowButn As System.Windows.Forms.Button
    Friend WithEvents UpdateShowButn As System.Windows.Forms.Button
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents AddPerfButn As System.Windows.Forms.Button
    Friend WithEvents PerfDateAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents PerfDateMod As System.Windows.Forms.TextBox
    Friend WithEvents PerfTimeAdd As System.Windows.Forms.ComboBox
    Friend WithEvents PerfTimeMod As System.Windows.Forms.ComboBox
    Friend WithEvents AddNewShowtextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ADDGAChk As System.Windows.Forms.CheckBox
    Friend WithEvents MODGAChk As System.Windows.Forms.CheckBox
    Friend WithEvents SSTFExampleButn As System.Windows.Forms.Button
    Friend WithEvents ShowNameExampleButn As System.Windows.Forms.Button
    Friend WithEvents AlwaysOptionD As System.Windows.Forms.RadioButton
    Friend WithEvents AlwaysOptionE As System.Windows.Forms.RadioButton
    Friend WithEvents SSTF4 As System.Windows.Forms.TextBox
    Friend WithEvents SSTF3 As System.Windows.Forms.TextBox
    Friend WithEvents SSTF2 As System.Windows.Forms.TextBox
    Friend WithEvents SSTF1 As System.Windows.Forms.TextBox
    Friend WithEvents GoOnSaleText As System.Windows.Forms.TextBox
    Friend WithEvents UpdatePerfButn As System.Windows.Forms.Button
    Friend WithEvents RemovePerfButn As System.Windows.Forms.Button
    Friend WithEvents PerfList As System.Windows.Forms.ListBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents AssignPricesButn As System.Windows.Forms.Button
    Friend WithEvents AssignPrModelButn As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label

End Class
