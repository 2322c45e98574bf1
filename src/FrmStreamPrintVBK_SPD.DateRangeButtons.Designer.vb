Partial Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents RadiobtnCloseUK As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnOpenUK As System.Windows.Forms.RadioButton
    Friend WithEvents RadiobtnAllUK As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPrintSPD As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrintVBK As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPrintUK As System.Windows.Forms.CheckBox
    Friend WithEvents lbN_PS_PO As System.Windows.Forms.Label
    Friend WithEvents lbN_PS_C As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbLAST_EVENT_END As System.Windows.Forms.TextBox
    Friend WithEvents tbLAST_EVENT_BEG As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnTunerFileName As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_CLOSE_BEG As System.Windows.Forms.Button
    Friend WithEvents btnMonth_LAST_EVENT_BEG As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_ACCEPT_SVO_BEG As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_ACCEPT_SPD_BEG As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_MOD_BEG As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_OFORM_PEREVOD_BEG As System.Windows.Forms.Button
    Friend WithEvents btnClearLAST_EVENT_END As System.Windows.Forms.Button
    Friend WithEvents btnClearD_ACCEPT_SVO_END As System.Windows.Forms.Button
    Friend WithEvents btnClearD_ACCEPT_SPD_END As System.Windows.Forms.Button
    Friend WithEvents btnClearD_PS_MOD_END As System.Windows.Forms.Button
    Friend WithEvents btnClearD_OFORM_PEREVOD_END As System.Windows.Forms.Button
    Friend WithEvents btnClearD_CLOSE_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_LAST_EVENT_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_ACCEPT_SVO_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_ACCEPT_SPD_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_MOD_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_OFORM_PEREVOD_END As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_CLOSE_END As System.Windows.Forms.Button
    Friend WithEvents btnClearLAST_EVENT_BEG As System.Windows.Forms.Button
    Friend WithEvents btnClearD_ACCEPT_SVO_BEG As System.Windows.Forms.Button
    Friend WithEvents btnClearD_ACCEPT_SPD_BEG As System.Windows.Forms.Button
    Friend WithEvents btnClearD_PS_MOD_BEG As System.Windows.Forms.Button
    Friend WithEvents btnClearD_OFORM_PEREVOD_BEG As System.Windows.Forms.Button
End Class
