Partial Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbKONTR_SROK_168T As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents tbD_VVOZ_TOV As System.Windows.Forms.TextBox
    Friend WithEvents lbD_VVOZ_TOV As System.Windows.Forms.Label
    Friend WithEvents btnVEKSEL_Info As System.Windows.Forms.Button
    Friend WithEvents chkPR_PDT As System.Windows.Forms.CheckBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents chkPR_PERERAB As System.Windows.Forms.CheckBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents tbN_KOR As System.Windows.Forms.TextBox
    Friend WithEvents lbN_KOR_GTD As System.Windows.Forms.Label
    Friend WithEvents tbN_KOR_GTD As System.Windows.Forms.TextBox
    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents lbKOR_GTD As System.Windows.Forms.Label
    Friend WithEvents tbD_SPR_PREV As System.Windows.Forms.TextBox
    Friend WithEvents gbKOR As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents cmbUK As System.Windows.Forms.ComboBox
    Friend WithEvents chkPR_NEVOZVR As System.Windows.Forms.CheckBox
    Friend WithEvents chkPR_PROC_PLAT As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbSPR_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtSPR_GUID As System.Windows.Forms.Label
    Friend WithEvents tbPR1_DU As System.Windows.Forms.TextBox
    Friend WithEvents tbPR_DU As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK_Full As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents tbVEKSEL As System.Windows.Forms.TextBox
End Class
