Partial Class Frm4498U_ADD
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents tbKPP As System.Windows.Forms.TextBox
#End Region
End Class
