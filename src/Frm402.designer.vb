Partial Class Frm402
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbFIO_BOSS As System.Windows.Forms.ComboBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tbE_MAIL As System.Windows.Forms.TextBox
    Friend WithEvents btnViewTelex As System.Windows.Forms.Button
    Friend WithEvents FBDToExport As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents grMon As System.Windows.Forms.GroupBox
End Class
