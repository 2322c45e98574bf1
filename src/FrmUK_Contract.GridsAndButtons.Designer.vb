Imports BCCAS.Data

Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbZadolFormula1 As System.Windows.Forms.Label
    Friend WithEvents lbSaldoFormula As System.Windows.Forms.Label
    Friend WithEvents gridSaldo As GridView
    Friend WithEvents GridViewTextBoxColumn2 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn9 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn10 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn12 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn13 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn31 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn32 As GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn33 As GridViewTextBoxColumn
    Friend WithEvents btnEditDogovor As System.Windows.Forms.Button
    Friend WithEvents btnAddDogovor As System.Windows.Forms.Button
    Friend WithEvents BtnClrDogovor As Button
    Friend WithEvents Label44 As Label
    Friend WithEvents tbN_PS_DR As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents tbU_ISB_ID As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents tbD_LOAD As TextBox
    Friend WithEvents tbD_AUTHORISE As TextBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents chkPR_SALDO As CheckBox
    Friend WithEvents LbForFocus_7 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tbD_PRED_PROJECT_DOG As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents tbD_PRED_SIGNED_DOG As TextBox
    Friend WithEvents Label69 As Label
    Friend WithEvents gridPartners As GridView
    Friend WithEvents btnEditPereof As System.Windows.Forms.Button
    Friend WithEvents btnRemovePereof As System.Windows.Forms.Button
    Friend WithEvents btnAddPereof As System.Windows.Forms.Button
    Friend WithEvents gridPereof As GridView
    Friend WithEvents btnEditPerevod As Button
    Friend WithEvents btnDownPerevod As Button
    Friend WithEvents btnUpPerevod As Button
    Friend WithEvents btnRemovePerevod As Button
    Friend WithEvents btnAddPerevod As Button
    Friend WithEvents gridPerevod As GridView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAuthor As Button
    Friend WithEvents tabDailyTransfer As System.Windows.Forms.TabPage
    Friend WithEvents gbUK As GroupBox
    Friend WithEvents btnFillNAMEB_OFORM As Button
    Friend WithEvents tbNAMEB_OFORM As TextBox
    Friend WithEvents tbD_PRED As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents tabRIV_I As TabPage
    Friend WithEvents tabRIV_II As TabPage
End Class
