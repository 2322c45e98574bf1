Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkCHECK_321P As System.Windows.Forms.CheckBox
    Friend WithEvents tbTypeSchet As System.Windows.Forms.TextBox
    Friend WithEvents tbKODOP As System.Windows.Forms.TextBox
    Friend WithEvents btnSelectKODOP As System.Windows.Forms.Button
    Friend WithEvents btnSelectVID_USLUG As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDATE_KONTR_SROK As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents cmbKONTR_SROK As System.Windows.Forms.ComboBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents tbKONTR_SROK_PS As System.Windows.Forms.TextBox
    Friend WithEvents tbKONTR_SROK_DOGOVOR As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LbForFocus As System.Windows.Forms.Label
    Friend WithEvents gbLoad As System.Windows.Forms.GroupBox
    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents txtD_AUTHORISE As System.Windows.Forms.Label
    Friend WithEvents txtD_LOAD As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_IN_PART_BANK_USLUG As System.Windows.Forms.TextBox
    Friend WithEvents CmbKOD_IO_USLUG As System.Windows.Forms.ComboBox
    Friend WithEvents btnFillFromTabInPart As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkF1_R3_G9 As System.Windows.Forms.CheckBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmbF402_KODOP As System.Windows.Forms.ComboBox
    Friend WithEvents TTKod402 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSelectF402_KODOP As System.Windows.Forms.Button
    Friend WithEvents lbF402_DOP_INFO_2 As System.Windows.Forms.Label
    Friend WithEvents lbF402_DOP_INFO_1 As System.Windows.Forms.Label
    Friend WithEvents lbPRIM402 As System.Windows.Forms.Label
    Friend WithEvents LbKSTR As System.Windows.Forms.Label
    Friend WithEvents cmbPRIM_KODS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPRIM_NAMES As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPRIM1 As System.Windows.Forms.TextBox
    Friend WithEvents tbPRIM2 As System.Windows.Forms.TextBox
    Friend WithEvents tbD_IZM_FOR_KOR As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents tbD_SPR_DR_BANK As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tbD_KONTR_OTHER As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label

End Class
