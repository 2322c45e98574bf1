Partial Class FrmUVED_RUB
    Inherits System.Windows.Forms.Form

    Private CurrentColumn As Integer
    Private structFileNameUVED_RUB As [GLOBAL].gFileNameUVED
    Public Shared FGrid As System.Windows.Forms.DataGrid
    Private PR_REZ As String
    Private PR_NOTREZ As String
    Private TYPE_B As String
    Private TYPE_F As String
    Private TYPE_I As String
    Private TYPE_P As String
    Private TYPE_U As String

    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_REFER_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_REFER_C As System.Windows.Forms.Button
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
    Friend WithEvents chkMore6M As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDOC As System.Windows.Forms.RadioButton
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMEP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_SCHET As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ADD_WORK_DAYS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PLAT As BCCAS.Data.GridViewTextBoxColumn

    'Является обязательной для конструктора форм Windows Forms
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
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents GBTypeDoing As System.Windows.Forms.GroupBox
    Friend WithEvents chkboxToPrint As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxToFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkboxToLog As System.Windows.Forms.CheckBox
    Friend WithEvents TxtDATE_MAKE As System.Windows.Forms.TextBox
    Friend WithEvents txtD_REFER_END As System.Windows.Forms.TextBox
    Friend WithEvents txtD_REFER_BEG As System.Windows.Forms.TextBox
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
    Friend WithEvents chkbBezPS As System.Windows.Forms.CheckBox
    Friend WithEvents chkbBezKODOP As System.Windows.Forms.CheckBox
    Friend WithEvents btnTunerRekvResident As System.Windows.Forms.Button

End Class
