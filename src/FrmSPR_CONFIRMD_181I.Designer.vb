Partial Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbTHIRD_PARTY As System.Windows.Forms.GroupBox
    Friend WithEvents tbTHIRD_PARTY_KODS_NAME As System.Windows.Forms.TextBox
    Friend WithEvents tbTHIRD_PARTY_KODS As System.Windows.Forms.TextBox
    Friend WithEvents btnFindThirdParty As System.Windows.Forms.Button
    Friend WithEvents txtTHIRD_PARTY As System.Windows.Forms.Label
    Friend WithEvents txtTHIRD_PARTY_KODS As System.Windows.Forms.Label
    Friend WithEvents tbTHIRD_PARTY_INN As System.Windows.Forms.TextBox
    Friend WithEvents txtTHIRD_PARTY_INN As System.Windows.Forms.Label
    Friend WithEvents btnAddThirdParty As System.Windows.Forms.Button
    Friend WithEvents cmbTHIRD_PARTY As System.Windows.Forms.ComboBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents btnPR_NOT_SALDO_Info As System.Windows.Forms.PictureBox
    Private WithEvents btnPR_NOT_CALC_Info As System.Windows.Forms.PictureBox
    Private WithEvents btnPrim_Info As System.Windows.Forms.PictureBox
    Private WithEvents btnKOR_info As System.Windows.Forms.PictureBox
    Friend WithEvents TabDTInfo As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents tbPR_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM2_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM2_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_N_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM1_265FZ As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents chkPR_FTS_LETTER As System.Windows.Forms.CheckBox
    Friend WithEvents tbFTS_LETTER_NUMBER As System.Windows.Forms.TextBox
    Friend WithEvents tbFTS_LETTER_DATE As System.Windows.Forms.TextBox
    Friend WithEvents lbFTS_LETTER_DATE As System.Windows.Forms.Label
    Friend WithEvents lbFTS_LETTER_NUMBER As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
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
End Class
