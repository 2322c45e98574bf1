Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbN_GTD As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODD As System.Windows.Forms.ComboBox
    Friend WithEvents tbD_DOC As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbName_KODS As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK As System.Windows.Forms.TextBox
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cmbPRIZ_POST As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents btnTuner As System.Windows.Forms.Button
    Friend WithEvents tbUNI_ID As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkPR_NOT_CALC As System.Windows.Forms.CheckBox
    Friend WithEvents TabSPR_CONFIRM As System.Windows.Forms.TabControl
    Friend WithEvents TabOSNOV As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInfo As System.Windows.Forms.TabPage
    Friend WithEvents tbLAST_D_LOAD_GTD As System.Windows.Forms.TextBox
    Friend WithEvents lbPR_N_RAZDEL_VBK As System.Windows.Forms.Label
    Friend WithEvents tbPR_N_RAZDEL_VBK As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tbSPR_ID_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents tbNPP_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents gbSELNEZO As System.Windows.Forms.GroupBox
    Friend WithEvents gbFTS_Load As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxOsnov As System.Windows.Forms.GroupBox
    Friend WithEvents TabUpolnom As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox

End Class
