Partial Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

End Class
