Partial Class FrmPS_SALDO
    Inherits System.Windows.Forms.Form

    Friend WithEvents rbtnOpenPS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnClosePS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAllPS As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPrintPrinter As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPrintWindow As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNotNull As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnOtr As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPol As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNull As System.Windows.Forms.RadioButton
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents rbtnPrintExcel As System.Windows.Forms.RadioButton
    Friend WithEvents btnMonth_DSOST As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_CLOSE_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_PEREOF_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_MOD_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DKONTR_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_CLOSE_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_DPRED_PEREOF_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_MOD_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DEND_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DKONTR_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PS_C As System.Windows.Forms.Button
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
