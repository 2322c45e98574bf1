Partial Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

    Private GridDocCount As Integer = 0
    Private strDirPreview As String = ""
    Private DS_Residents As System.Data.DataSet = New System.Data.DataSet()
    Private aStructReplWord(0) As [GLOBAL].StructReplWord
    Private intSaveRESIDENT_ID As Integer = 0
    Private DS_TypeResidents As System.Data.DataSet = New System.Data.DataSet()
    Private NameReport As String = ""
    Private iCountVBK As Integer = 0
    Private iCountDetails As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtDOLGNOST As System.Windows.Forms.TextBox
    Friend WithEvents txtTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents TxtFIO As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents GBTypeDoing As System.Windows.Forms.GroupBox
    Friend WithEvents chkboxToPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxToFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxToLog As System.Windows.Forms.CheckBox
    Friend WithEvents TxtDATE_MAKE As System.Windows.Forms.TextBox
    Friend WithEvents GbContent As System.Windows.Forms.GroupBox
    Friend WithEvents GbTuner As System.Windows.Forms.GroupBox
    Friend WithEvents btnMake As System.Windows.Forms.Button
    Friend WithEvents btnTunerTemplate As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTemplatePath As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderTemplateBrowser As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents LbNAMER As System.Windows.Forms.Label
    Friend WithEvents btnRestoreTemplate As System.Windows.Forms.Button
    Friend WithEvents btnTunerFileName As System.Windows.Forms.Button
    Friend WithEvents btnShowJournal As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbStatusUved As System.Windows.Forms.ComboBox
    Friend WithEvents chk173_1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk173_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTunerRekvResident As System.Windows.Forms.Button
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn
End Class
