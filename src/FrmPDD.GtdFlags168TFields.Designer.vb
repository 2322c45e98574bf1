Partial Class FrmPDD
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbSUMP_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkPR_NOT_SALDO As CheckBox
    Friend WithEvents gbFTS_Load As GroupBox
    Friend WithEvents tbPRIM_VBK_GR12 As TextBox
    Friend WithEvents lbPRIM_VBK_GR12 As Label
    Friend WithEvents chkKOR_GTD As CheckBox
    Friend WithEvents tbLAST_D_LOAD_GTD As TextBox
    Friend WithEvents lbPR_N_RAZDEL_VBK As Label
    Friend WithEvents tbPR_N_RAZDEL_VBK As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents lbKOR_GTD As Label
    Friend WithEvents btnPrimShow As Button
    Friend WithEvents chkPR_134 As CheckBox
    Friend WithEvents Label45 As Label
    Friend WithEvents chkPR_911 As CheckBox
    Friend WithEvents Label48 As Label
    Friend WithEvents btnShowGTD As Button
    Friend WithEvents btnClrSprInfo As Button
    Friend WithEvents gb168T As GroupBox
    Friend WithEvents tbD_TAX As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents tbD_PRED_TAX As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents tbKONTR_SROK_168T As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents tbD_VVOZ_TOV As TextBox
    Friend WithEvents lbD_VVOZ_TOV As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents tbD_PRED_STAT As TextBox
    Friend WithEvents btnVEKSEL_Info As Button
    Friend WithEvents chkPR_PDT As CheckBox
    Friend WithEvents Label59 As Label
    Friend WithEvents chkPR_PERERAB As CheckBox
    Friend WithEvents Label63 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents tbN_KOR As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents lbKOR_SPR_138 As Label
    Friend WithEvents tbN_KOR_SPR As TextBox
    Friend WithEvents chkKOR_SPR As CheckBox
    Friend WithEvents lbKOR_SPR_138_1 As Label
    Friend WithEvents gbKOR_SPR As GroupBox
    Friend WithEvents tbN_KOR_GTD As TextBox
    Friend WithEvents lbN_KOR_GTD As Label
    Friend WithEvents txtU_ISB_ID As Label

End Class
