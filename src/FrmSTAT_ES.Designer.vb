Partial Class FrmSTAT_ES
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSaveES As System.Windows.Forms.Button
    Friend WithEvents btnSTAT_ARJ As System.Windows.Forms.Button
End Class
