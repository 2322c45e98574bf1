Partial Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_PEREOF As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents tbSALDO_SUMK_DR As System.Windows.Forms.TextBox
    Friend WithEvents cmbSALDO_VALK As System.Windows.Forms.ComboBox
    Friend WithEvents tbSALDO_VALK As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents BtnPS_MOD As System.Windows.Forms.Button
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents tbD_SIGN_PEREOF As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents tbN_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents tbD_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents tbN_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cmbO_CLOSE As System.Windows.Forms.ComboBox
    Friend WithEvents BtnClrDogovor As System.Windows.Forms.Button
    Friend WithEvents GpbIN_PART As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectVID_USLUG As System.Windows.Forms.Button
    Friend WithEvents btnAddDogovor As System.Windows.Forms.Button
    Friend WithEvents btnEditDogovor As System.Windows.Forms.Button
End Class
