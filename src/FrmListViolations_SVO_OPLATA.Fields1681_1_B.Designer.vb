Partial Class FrmListViolations_SVO_OPLATA
    Inherits System.Windows.Forms.Form

    Friend WithEvents gb1681_1_B As Windows.Forms.GroupBox
    Private WithEvents btnHelp_1681_1_B As Windows.Forms.PictureBox
    Friend WithEvents chk1681_1_B As Windows.Forms.CheckBox
    Friend WithEvents btnNotInclude As Windows.Forms.Button
End Class
