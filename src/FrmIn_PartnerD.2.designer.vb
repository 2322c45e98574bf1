Partial Class FrmIn_PartnerD
    Inherits System.Windows.Forms.Form

End Class
