Partial Class Frm4498U_Tuner
    Inherits System.Windows.Forms.Form

End Class
