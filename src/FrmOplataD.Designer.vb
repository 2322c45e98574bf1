Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    Public Shared FLAG_138_2_3, FLAG_138_2_5, FLAG_138_2_6, FLAG_138_2_9, FLAG_138_3_8, FLAG_138_3_10, FLAG_138_3_11, _
                  FLAG_138_3_15, FLAG_138_6_5_1, FLAG_138_6_5_2, FLAG_138_6_5_3, FLAG_138_11_10, FLAG_138_12_5, _
                  FLAG_138_12_6, FLAG_138_16_3, FLAG_181_2_1, FLAG_181_2_20, FLAG_181_2_22, FLAG_181_2_23, _
                  FLAG_181_2_24, FLAG_181_5_7_1, FLAG_181_5_7_2, FLAG_181_5_7_3, FLAG_181_5_7_4, FLAG_181_10_4, _
                  FLAG_181_10_5, FLAG_181_10_11, FLAG_181_10_13, FLAG_181_14_2, FLAG_79_1, FLAG_79_2, FLAG_2433_3_V, FLAG_2433_4_A, FLAG_1681_1_B As Boolean
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbKOD_VAL As System.Windows.Forms.TextBox
    Friend WithEvents cmbPR_PRED_DOC As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents lbD_AVANS As System.Windows.Forms.Label
    Friend WithEvents chkStream As System.Windows.Forms.CheckBox
    Friend WithEvents tabGRAF_VOZVR As System.Windows.Forms.TabPage
    Friend WithEvents gridGrafVozvr As BCCAS.Data.GridView
    Friend WithEvents GRAF_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GRAF_VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PROC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_PROC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OS_USL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GRAF_UNI_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GRAF_MIGRATE_SURROGAT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnGrafEdit As System.Windows.Forms.Button
    Friend WithEvents btnGrafRemove As System.Windows.Forms.Button
    Friend WithEvents btnGrafAdd As System.Windows.Forms.Button
    Friend WithEvents cmbPRIZ_REASON_KOR As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Private WithEvents btnPRIZ_REASON_KOR_info As System.Windows.Forms.PictureBox
    Friend WithEvents tbPLAT_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtPLAT_GUID As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lbProcentD_VAL_PROD As System.Windows.Forms.Label
    Friend WithEvents tbD_VAL_PROD As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents tbSUM_VAL_PROD As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Private WithEvents btnVAL_PROD_Info As System.Windows.Forms.PictureBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents tbCOUNT_DAYS_VAL_PROD As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents tbPERCENT_VAL_PROD As System.Windows.Forms.TextBox
    Friend WithEvents chkNOT_VAL_PROD As System.Windows.Forms.CheckBox
    Friend WithEvents tab788P As System.Windows.Forms.TabPage
    Friend WithEvents btnDTEdit As System.Windows.Forms.Button
    Friend WithEvents btnDTRemove As System.Windows.Forms.Button
    Friend WithEvents btnDTAdd As System.Windows.Forms.Button
    Friend WithEvents gridDT As BCCAS.Data.GridView
    Friend WithEvents DT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ND As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G0121 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G221 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G222 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G28221 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents G28212 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DT_STATUS_DESCRIPTION As BCCAS.Data.GridViewTextBoxColumn
End Class
