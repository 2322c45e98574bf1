Partial Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomB As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbD_IZM_FOR_KOR As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbD_ACCEPT As System.Windows.Forms.TextBox
    Friend WithEvents ToolTipKODD As System.Windows.Forms.ToolTip
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents tbSUMP_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkPR_NOT_SALDO As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK_GR12 As System.Windows.Forms.TextBox
    Friend WithEvents lbPRIM_VBK_GR12 As System.Windows.Forms.Label
    Friend WithEvents chkKOR_GTD As System.Windows.Forms.CheckBox
    Friend WithEvents btnPrimShow As System.Windows.Forms.Button
    Friend WithEvents gbLoad As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents txtD_LOAD As System.Windows.Forms.Label
    Friend WithEvents txtD_AUTHORISE As System.Windows.Forms.Label
    Friend WithEvents tbD_AUTHORISE As System.Windows.Forms.TextBox
    Friend WithEvents chkPR_911 As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents chkPR_134 As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btnShowGTD As System.Windows.Forms.Button
    Friend WithEvents gb168T As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_TAX As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_TAX As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
End Class
