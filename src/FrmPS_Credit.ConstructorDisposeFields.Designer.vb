Partial Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    Dim cmbInPartner_ID As New System.Windows.Forms.ComboBox
    Private ReadOnly _userOperation As Action
    Dim _resident_id As Integer
    Dim _ps_id As Integer
    Dim _dog_type As String = ""
    Dim D_LOAD As String = ""
    Dim D_AUTHORISE As String = ""
    Dim DS_InPartner As New DataSet
    Dim DS_UpolnomBID As New DataSet
    Dim DS_UpolnomRID As New DataSet
    Dim tsgridGRAF_PLAT As New DataGridTableStyle
    Dim tsgridGRAF_PLATColumnsCount As Integer = 0
    Dim tsgridGRAF_VOZVR As New DataGridTableStyle
    Dim tsgridGRAF_VOZVRColumnsCount As Integer = 0
    Dim tsgridRAZRESH As New DataGridTableStyle
    Dim tsgridRAZRESHColumnsCount As Integer = 0
    Dim tsgridZAIM As New DataGridTableStyle
    Dim tsgridZAIMColumnsCount As Integer = 0
    Dim DS_VID_USLUG As New DataSet
    Dim _dog_id As Integer = 0
    Dim _dog_npp As Integer = 0
    Dim PrReadOnly As Boolean = False
    Dim pO_CLOSE As String = ""

    Private components As System.ComponentModel.IContainer

    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, Optional ByVal ps_id As Integer = 0)
        InitializeComponent()
        _userOperation = action
        _resident_id = resident_id
        _ps_id = ps_id
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents tbN_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbRegN1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbRegN2 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbKodContract As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbRezerv As System.Windows.Forms.TextBox
    Friend WithEvents cmbSave As System.Windows.Forms.Button
    Friend WithEvents cmbExit As System.Windows.Forms.Button
    Friend WithEvents TabResidentRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents tbKPP As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbDGR As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tbOGRN As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbOffice As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbKorpus As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents tbHouse As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbPunkt As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbCity As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbRegion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbSub As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNameR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabIn_PartnerRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents tbKod As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents tbInPartner As System.Windows.Forms.TextBox
    Friend WithEvents TabContractRekvizit As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbR3_G7 As System.Windows.Forms.TextBox
    Public Shared FLAG_117_3_14 As Boolean = False
    Public Shared FLAG_117_3_15 As Boolean = False
    Public Shared FLAG_117_4_10 As Boolean = False
End Class
