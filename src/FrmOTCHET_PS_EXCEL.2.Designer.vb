Partial Class FrmOTCHET_PS_EXCEL
    Inherits System.Windows.Forms.Form

End Class
