Partial Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private _userOperation As Action
    Private _resident_id As Integer
    Private _spr_id As Integer
    Private _vo_id As Integer
    Friend WithEvents lbD_AVANS As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents cmbPRIZ_REASON_KOR As System.Windows.Forms.ComboBox
    Private WithEvents btnPRIZ_REASON_KOR_info As System.Windows.Forms.PictureBox
    Friend WithEvents tbSPR_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtSPR_GUID As System.Windows.Forms.Label

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKODOP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents tbD_SPR As System.Windows.Forms.TextBox
    Friend WithEvents tbN_UVED As System.Windows.Forms.TextBox
    Friend WithEvents tbNPP As System.Windows.Forms.TextBox
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents tbNumberSpravki As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNumberSpravki As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTipKODOP As System.Windows.Forms.ToolTip
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED_BANK As System.Windows.Forms.TextBox
    Friend WithEvents btnTuningKODOP As System.Windows.Forms.Button
    Friend WithEvents tbSPR_ID_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents tbNPP_SELNEZO As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents btnSelectKODOP As System.Windows.Forms.Button
    Friend WithEvents tbD_ACCEPT As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindSchet As System.Windows.Forms.Button
    Friend WithEvents btnAddSCHET As System.Windows.Forms.Button
    Friend WithEvents tbKodValwSchet As System.Windows.Forms.TextBox
    Friend WithEvents cmbNumSchet As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents tbD_UVED As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbKODS_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameCountry_IN_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents tbD_IZM_FOR_KOR As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbD_SPR_DR_BANK As System.Windows.Forms.TextBox
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tbD_DOG As System.Windows.Forms.TextBox
    Friend WithEvents tbN_DOG As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents BtnClrSchet As System.Windows.Forms.Button
    Friend WithEvents tbKODOP As System.Windows.Forms.TextBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents BtnClrPS As System.Windows.Forms.Button
    Friend WithEvents chkPRIZ_BCARD As System.Windows.Forms.CheckBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents tbN_KOR As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TabSPR_VAL_OPR As System.Windows.Forms.TabControl
    Friend WithEvents TabNotVisible As System.Windows.Forms.TabPage
    Friend WithEvents TabOSNOV As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInfo As System.Windows.Forms.TabPage
    Friend WithEvents gbLoad As System.Windows.Forms.GroupBox
    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents txtD_LOAD As System.Windows.Forms.Label
    Friend WithEvents txtD_AUTHORISE As System.Windows.Forms.Label
    Friend WithEvents tbD_AUTHORISE As System.Windows.Forms.TextBox
    Friend WithEvents gbSELNEZO As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TabUpolnom As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomB As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents cmbPR_PRED_DOC As System.Windows.Forms.ComboBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents tbD_AVANS As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label

    Public Shared DS_PS As New System.Data.DataSet()
    Public Shared FLAG_138_2_3 As Boolean = False
    Public Shared FLAG_138_2_5 As Boolean = False
    Public Shared FLAG_138_2_6 As Boolean = False
    Public Shared FLAG_138_2_9 As Boolean = False
    Public Shared FLAG_138_3_8 As Boolean = False
    Public Shared FLAG_138_3_10 As Boolean = False
    Public Shared FLAG_138_3_11 As Boolean = False
    Public Shared FLAG_138_3_15 As Boolean = False
    Public Shared FLAG_138_6_5_1 As Boolean = False
    Public Shared FLAG_138_6_5_2 As Boolean = False
    Public Shared FLAG_138_6_5_3 As Boolean = False
    Public Shared FLAG_138_11_10 As Boolean = False
    Public Shared FLAG_138_12_5 As Boolean = False
    Public Shared FLAG_138_12_6 As Boolean = False
    Public Shared FLAG_138_16_3 As Boolean = False
    Public Shared FLAG_181_2_1 As Boolean = False
    Public Shared FLAG_181_2_20 As Boolean = False
    Public Shared FLAG_181_2_22 As Boolean = False
    Public Shared FLAG_181_2_23 As Boolean = False
    Public Shared FLAG_181_2_24 As Boolean = False
    Public Shared FLAG_181_5_7_1 As Boolean = False
    Public Shared FLAG_181_5_7_2 As Boolean = False
    Public Shared FLAG_181_5_7_3 As Boolean = False
    Public Shared FLAG_181_5_7_4 As Boolean = False
    Public Shared FLAG_181_10_4 As Boolean = False
    Public Shared FLAG_181_10_5 As Boolean = False
    Public Shared FLAG_181_10_11 As Boolean = False
    Public Shared FLAG_181_10_13 As Boolean = False
    Public Shared FLAG_181_14_2 As Boolean = False
End Class
