Partial Class FrmUVED_RUB
    Inherits System.Windows.Forms.Form

End Class
