Partial Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False
    Public Shared FLAG_258_2_4 As Boolean = False
    Public Shared FLAG_258_2_17 As Boolean = False
    Public Shared FLAG_138_9_1_2 As Boolean = False
    Public Shared FLAG_138_9_2_1 As Boolean = False
    Public Shared FLAG_138_9_2_2 As Boolean = False
    Public Shared FLAG_138_6_5_4 As Boolean = False
    Public Shared FLAG_138_6_5_5 As Boolean = False
    Public Shared FLAG_138_6_5_6 As Boolean = False
    Public Shared FLAG_138_6_5_7 As Boolean = False
    Public Shared FLAG_138_9_7 As Boolean = False
    Public Shared FLAG_138_9_8 As Boolean = False
    Public Shared FLAG_181_5_7_5 As Boolean = False
    Public Shared FLAG_181_5_7_6 As Boolean = False
    Public Shared FLAG_181_5_7_7 As Boolean = False
    Public Shared FLAG_181_5_7_8 As Boolean = False
    Public Shared FLAG_181_8_2_1 As Boolean = False
    Public Shared FLAG_181_8_2_2 As Boolean = False
    Public Shared FLAG_181_8_7 As Boolean = False
    Public Shared FLAG_181_8_8 As Boolean = False

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbNumberSpravki As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents tbSUMP As System.Windows.Forms.TextBox
    Friend WithEvents cmbNameVALP As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALP As System.Windows.Forms.ComboBox
    Friend WithEvents tbNPP As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbN_GTD As System.Windows.Forms.TextBox
    Friend WithEvents cmbKODD As System.Windows.Forms.ComboBox
    Private WithEvents btnPR_NOT_SALDO_Info As System.Windows.Forms.PictureBox
    Private WithEvents btnPR_NOT_CALC_Info As System.Windows.Forms.PictureBox
    Friend WithEvents tbD_DOC As System.Windows.Forms.TextBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents chkKOR As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbName_KODS As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_VBK As System.Windows.Forms.TextBox
    Friend WithEvents tbD_OZHID As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cmbPRIZ_POST As System.Windows.Forms.ComboBox
    Private WithEvents btnPrim_Info As System.Windows.Forms.PictureBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbPrim As System.Windows.Forms.TextBox
    Friend WithEvents cmbVALK As System.Windows.Forms.ComboBox
End Class
