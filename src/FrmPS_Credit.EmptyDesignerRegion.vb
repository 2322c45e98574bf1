Partial Public Class FrmPS_Credit

    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

End Class
