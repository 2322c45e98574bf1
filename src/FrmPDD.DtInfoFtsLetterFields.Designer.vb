Partial Class FrmPDD
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents cmbPRIZ_138 As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbD_SPR_PREV As System.Windows.Forms.TextBox
    Friend WithEvents gbKOR_SPR_181 As System.Windows.Forms.GroupBox
    Friend WithEvents chkStream As System.Windows.Forms.CheckBox
    Friend WithEvents chkPR_NEVOZVR As System.Windows.Forms.CheckBox
    Friend WithEvents chkPR_PROC_PLAT As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents tbSPR_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtSPR_GUID As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK_Full As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK As System.Windows.Forms.TextBox
    Friend WithEvents tbPR1_DU As System.Windows.Forms.TextBox
    Friend WithEvents tbPR_DU As System.Windows.Forms.TextBox
    Dim WithEvents btnPrim_Info As System.Windows.Forms.PictureBox
    Dim WithEvents btnPR_NOT_SALDO_Info As System.Windows.Forms.PictureBox
    Dim WithEvents btnPR_NOT_CALC_Info As System.Windows.Forms.PictureBox
    Dim WithEvents btnKOR_info As System.Windows.Forms.PictureBox
    Friend WithEvents tabDT_Info As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPR_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM2_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM2_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents chkPR_FTS_LETTER As System.Windows.Forms.CheckBox
    Friend WithEvents tbFTS_LETTER_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents tbFTS_LETTER_DATE As System.Windows.Forms.TextBox
    Friend WithEvents lbFTS_LETTER_DATE As System.Windows.Forms.Label
    Friend WithEvents lbFTS_LETTER_NUMBER As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label

End Class
