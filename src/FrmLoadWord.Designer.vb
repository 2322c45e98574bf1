Partial Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbCount_SPR_RUB As TextBox
    Friend WithEvents btnShowSPR_RUB As Button
    Friend WithEvents btnTunerSPR_RUB As Button
    Friend WithEvents btnTuner As Button
End Class
