Partial Class Frm4498U
    Inherits System.Windows.Forms.Form

End Class
