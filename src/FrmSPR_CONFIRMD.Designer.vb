Partial Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    Friend WithEvents tbN_GTD As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODD As System.Windows.Forms.ComboBox
    Friend WithEvents tbD_DOC As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPE As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LN_PS As System.Windows.Forms.Label
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents btnTuner As System.Windows.Forms.Button
    Friend WithEvents tbUNI_ID As System.Windows.Forms.TextBox
    Friend WithEvents tbD_AUTHORISE As System.Windows.Forms.TextBox
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbTYPES_CONFIRM As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkPR_NOT_CALC As System.Windows.Forms.CheckBox
    Friend WithEvents TabSPR_CONFIRM As System.Windows.Forms.TabControl
    Friend WithEvents TabOSNOV As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInfo As System.Windows.Forms.TabPage
    Friend WithEvents tbD_KONTR_SROK As System.Windows.Forms.TextBox
    Friend WithEvents cmbKONTR_SROK As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents tbKONTR_SROK_PS As System.Windows.Forms.TextBox
    Friend WithEvents tbKONTR_SROK_DOGOVOR As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSE_DR As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_DR As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbSPR_ID_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents tbNPP_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents LbForFocus As System.Windows.Forms.Label
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
#End Region
End Class
