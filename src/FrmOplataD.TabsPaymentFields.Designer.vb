Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents tabUSLUGI As System.Windows.Forms.TabPage
    Friend WithEvents tabDOP_INFO As System.Windows.Forms.TabPage
    Friend WithEvents tabIN_PART As System.Windows.Forms.TabPage
    Friend WithEvents tabOPLATA As System.Windows.Forms.TabPage
    Friend WithEvents tabOPLATA_D As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKodsInBank_CountryName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODS_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents txtKodsInBank As System.Windows.Forms.Label
    Friend WithEvents cmbTYPE_99010 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPE As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbNumSchet As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbKODOP As System.Windows.Forms.ComboBox
    Friend WithEvents tbNPP As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbD_REFER As System.Windows.Forms.TextBox
    Friend WithEvents tbN_REFER As System.Windows.Forms.TextBox
    Friend WithEvents gbIN_PART As System.Windows.Forms.GroupBox
End Class
