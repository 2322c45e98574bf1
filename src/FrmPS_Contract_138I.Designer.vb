Partial Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tbDatePodpisiR1 As System.Windows.Forms.TextBox
    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents tbDatePodpisiR2 As System.Windows.Forms.TextBox
    Friend WithEvents tbNameValw As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents tbKodContract As System.Windows.Forms.TextBox
    Friend WithEvents tbKVALK As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS_DR As System.Windows.Forms.TextBox
    Friend WithEvents tbInPartner As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDatePodpisiB As System.Windows.Forms.TextBox
    Friend WithEvents tbDOLUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents TabPS_DR As System.Windows.Forms.TabPage
    Friend WithEvents tbD_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents cmbVID_USLUG As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TTKodUsl As System.Windows.Forms.ToolTip
    Friend WithEvents BtnRekvFromSprav As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
End Class
