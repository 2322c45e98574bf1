Partial Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents CmbNameCountry As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCountry As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectKODOP As System.Windows.Forms.Button
    Friend WithEvents tbKODOP As System.Windows.Forms.TextBox
    Friend WithEvents btnTuningKODOP As System.Windows.Forms.Button
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbKODOP As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbD_REFER As System.Windows.Forms.TextBox
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tbREGNB_KOR2 As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNB_KOR1 As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNB2 As System.Windows.Forms.TextBox
    Friend WithEvents tbREGNB1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbTYPE_99010 As System.Windows.Forms.ComboBox
End Class
