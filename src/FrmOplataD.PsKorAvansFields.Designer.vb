Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkPRIZ_FIX As System.Windows.Forms.CheckBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents BtnClrPS As System.Windows.Forms.Button
    Friend WithEvents tbFIO_OPER As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tbD_ACCEPT As System.Windows.Forms.TextBox
    Friend WithEvents chkPRIZ_BCARD As System.Windows.Forms.CheckBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_INN_DOLG As System.Windows.Forms.TextBox
    Friend WithEvents cmbPRIM_NAMES_DOLG As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPRIM_KODS_DOLG As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents grbSchet As System.Windows.Forms.GroupBox
    Friend WithEvents tbVALWSchet As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents tbN_KOR As System.Windows.Forms.TextBox
    Friend WithEvents tbD_AVANS As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents tbKODOP_FIRST As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODOP_FIRST As System.Windows.Forms.ComboBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents chkPR_NO_DOCUMENTS As System.Windows.Forms.CheckBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents cmbPRIZ_138 As System.Windows.Forms.ComboBox

End Class
