Partial Class FrmListViolations_SVO_OPLATA
    Inherits System.Windows.Forms.Form

    Friend WithEvents chk181_2_24 As CheckBox
    Private WithEvents btnHelp_138_3_11 As PictureBox
    Private WithEvents btnHelp_138_2_6 As PictureBox
    Private WithEvents btnHelp_138_16_3 As PictureBox
    Private WithEvents btnHelp_138_12_6 As PictureBox
    Private WithEvents btnHelp_138_12_5 As PictureBox
    Private WithEvents btnHelp_138_11_10 As PictureBox
    Private WithEvents btnHelp_138_6_5_3 As PictureBox
    Private WithEvents btnHelp_138_6_5_2 As PictureBox
    Private WithEvents btnHelp_138_6_5_1 As PictureBox
    Private WithEvents btnHelp_138_3_8 As PictureBox
    Private WithEvents btnHelp_138_2_9 As PictureBox
    Private WithEvents btnHelp_138_2_5 As PictureBox
    Private WithEvents btnHelp_138_2_3 As PictureBox
    Private WithEvents btnHelp_138_3_15 As PictureBox
    Private WithEvents btnHelp_138_3_10 As PictureBox
    Private WithEvents btnHelp_181_2_24 As PictureBox
    Private WithEvents btnHelp_181_2_23 As PictureBox
    Private WithEvents btnHelp_181_5_7_4 As PictureBox
    Private WithEvents btnHelp_181_2_22 As PictureBox
    Private WithEvents btnHelp_181_14_2 As PictureBox
    Private WithEvents btnHelp_181_10_13 As PictureBox
    Private WithEvents btnHelp_181_10_11 As PictureBox
    Private WithEvents btnHelp_181_10_5 As PictureBox
    Private WithEvents btnHelp_181_5_7_2 As PictureBox
    Private WithEvents btnHelp_181_5_7_1 As PictureBox
    Private WithEvents btnHelp_181_2_20 As PictureBox
    Private WithEvents btnHelp_181_2_1 As PictureBox
    Private WithEvents btnHelp_181_10_4 As PictureBox
    Private WithEvents btnHelp_181_5_7_3 As PictureBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents gb79_2 As GroupBox
    Private WithEvents btnHelp_79_2 As PictureBox
    Friend WithEvents chk79_2 As CheckBox
    Friend WithEvents gb79_1 As GroupBox
    Private WithEvents btnHelp_79_1 As PictureBox
    Friend WithEvents chk79_1 As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents gb2433_4_A As GroupBox
    Private WithEvents btnHelp_2433_4_A As PictureBox
    Friend WithEvents chk2433_4_A As CheckBox
    Friend WithEvents gb2433_3_V As GroupBox
    Private WithEvents btnHelp_2433_3_V As PictureBox
    Friend WithEvents chk2433_3_V As CheckBox
End Class
