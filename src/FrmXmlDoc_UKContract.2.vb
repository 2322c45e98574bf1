Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

End Class
