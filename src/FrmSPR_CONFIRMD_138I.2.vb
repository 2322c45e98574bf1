Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

End Class
