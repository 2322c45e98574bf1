Partial Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents tbD_SIGN_PEREOF As System.Windows.Forms.TextBox
    Friend WithEvents BtnPS_MOD As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindDogovor As System.Windows.Forms.Button
    Friend WithEvents tbD_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents tbN_DOPSOGL As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tbN_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cmbO_CLOSE As System.Windows.Forms.ComboBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents tbF2_R62_G3_DATE As System.Windows.Forms.TextBox
    Friend WithEvents BtnClrDogovor As System.Windows.Forms.Button
    Friend WithEvents GpbIN_PART As System.Windows.Forms.GroupBox
    Friend WithEvents btnSelectVID_USLUG As System.Windows.Forms.Button
    Friend WithEvents btnEditDogovor As System.Windows.Forms.Button
    Friend WithEvents btnAddDogovor As System.Windows.Forms.Button
End Class
