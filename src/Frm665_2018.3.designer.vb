Partial Class Frm665_2018
    Inherits System.Windows.Forms.Form

End Class
