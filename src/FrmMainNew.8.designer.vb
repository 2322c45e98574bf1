Partial Class FrmMainNew
    Inherits System.Windows.Forms.Form

End Class
