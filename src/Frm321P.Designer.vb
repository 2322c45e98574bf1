Partial Class Frm321P
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtFileName As System.Windows.Forms.TextBox
    Friend WithEvents TxtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents TxtNUM_Z As System.Windows.Forms.TextBox
    Friend WithEvents TxtDATE_Z As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAll As System.Windows.Forms.Button
    Friend WithEvents btnMakeFileZapros As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbTypeOper As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents tbKOD_TELEFON As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents GbDbfContent As System.Windows.Forms.GroupBox
    Friend WithEvents GbFIO As System.Windows.Forms.GroupBox
    Friend WithEvents GbDbfFile As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearFilter As System.Windows.Forms.Button
    Friend WithEvents btnRefreshFilter As System.Windows.Forms.Button
    Friend WithEvents TabOperations As System.Windows.Forms.TabControl
    Friend WithEvents TabNotSend As System.Windows.Forms.TabPage
    Friend WithEvents TabSend As System.Windows.Forms.TabPage
    Friend WithEvents TabNull As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LbCountNotSend As System.Windows.Forms.Label
    Friend WithEvents LbCountSend As System.Windows.Forms.Label
    Friend WithEvents btnPerenos As System.Windows.Forms.Button
    Friend WithEvents tbDATA_END As System.Windows.Forms.TextBox
    Friend WithEvents tbDATA_BEG As System.Windows.Forms.TextBox
    Friend WithEvents btnToExcel As System.Windows.Forms.Button
    Friend WithEvents btnEditSend As System.Windows.Forms.Button
    Friend WithEvents btnMakeRepDBF As System.Windows.Forms.Button
    Friend WithEvents TabMonitor As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelMonitor As System.Windows.Forms.Button
    Friend WithEvents btnUnSelectAllMonitor As System.Windows.Forms.Button
    Friend WithEvents LbCountMonitor As System.Windows.Forms.Label

End Class
