Partial Class FrmGTD_ES
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSaveES As System.Windows.Forms.Button
    Friend WithEvents btnGTD_ARJ As System.Windows.Forms.Button
End Class
