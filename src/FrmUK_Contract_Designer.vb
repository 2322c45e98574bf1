Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

End Class
