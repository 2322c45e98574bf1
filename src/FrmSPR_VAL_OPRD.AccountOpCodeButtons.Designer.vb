Partial Class FrmSPR_VAL_OPRD
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnFindSchet As System.Windows.Forms.Button
    Friend WithEvents btnSelectKODOP As System.Windows.Forms.Button

End Class
