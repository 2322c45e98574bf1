Partial Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form

End Class
