' Declares the fields of a partial form class derived from System.Windows.Forms.Form: some plain
' working state (a column index, an array of StructFillTableWord, a gFileNameUVED value and
' several strings), then WithEvents references to buttons, text boxes, check and radio buttons,
' combo boxes, dialogs, a progress bar and a grid with its text columns. Because the class is
' Partial, the compiler merges these fields with every other declaration of FrmUVED_ENDPS, so all
' its parts share them. No methods are declared here, and every field holds its language default
' until assigned.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports BCCAS.BaseForm
Imports System.Drawing.Printing

Partial Public Class FrmUVED_ENDPS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only code inside FrmUVED_ENDPS can reach
    ''' them; CurrentColumn starts at 0.
    ''' </summary>
    Dim CurrentColumn As Integer
    ''' <summary>
    ''' The array is Nothing until it is created or ReDim'd, so reading its Length or an element
    ''' before then raises NullReferenceException.
    ''' </summary>
    Dim aStructFillTableWord() As StructFillTableWord
    Dim structFileNameUVED_ENDPS As gFileNameUVED
    ''' <summary>
    ''' These String fields start as Nothing; Visual Basic's = operator treats Nothing as equal to
    ''' an empty string, but calling a method on one raises NullReferenceException.
    ''' </summary>
    Dim PR_REZ As String
    Dim PR_NOTREZ As String
    Dim TYPE_B As String
    Dim TYPE_F As String
    Dim TYPE_I As String
    Dim TYPE_P As String
    Dim TYPE_U As String

    ''' <summary>
    ''' WithEvents lets methods bind to this control's events through Handles clauses; assigning
    ''' another control to the field moves those handlers to it, and setting it to Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_END_C As Button
    Friend WithEvents btnMonth_D_END_PO As Button
    ''' <summary>
    ''' Unlike its neighbours, this field is Private rather than Friend, so other classes in the
    ''' assembly cannot reach it.
    ''' </summary>
    Private WithEvents btnTunerHelp As PictureBox
    Friend WithEvents rbtnPDF As RadioButton
    Friend WithEvents rbtnDOC As RadioButton
    ''' <summary>
    ''' Each column is held in its own WithEvents field, so code can refer to it by name.
    ''' </summary>
    Friend WithEvents GridDoc As GridView
    Friend WithEvents BANK_ID As GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As GridViewTextBoxColumn
    Friend WithEvents PS_ID As GridViewTextBoxColumn
    Friend WithEvents NAMER As GridViewTextBoxColumn
    Friend WithEvents NAMER_S As GridViewTextBoxColumn
    Friend WithEvents TELEX As GridViewTextBoxColumn
    Friend WithEvents INN As GridViewTextBoxColumn
    Friend WithEvents KPP As GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As GridViewTextBoxColumn
    Friend WithEvents N_PS As GridViewTextBoxColumn
    Friend WithEvents D_PS As GridViewTextBoxColumn
    Friend WithEvents N_KONTR As GridViewTextBoxColumn
    Friend WithEvents D_KONTR As GridViewTextBoxColumn
    Friend WithEvents KVALK As GridViewTextBoxColumn
    Friend WithEvents SUMK As GridViewTextBoxColumn
    Friend WithEvents D_END As GridViewTextBoxColumn
    Friend WithEvents D_CLOSE As GridViewTextBoxColumn
    Friend WithEvents SALDO As GridViewTextBoxColumn
    Friend WithEvents NAMEP As GridViewTextBoxColumn
    Friend WithEvents KODS As GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As GridViewTextBoxColumn
    Friend WithEvents E_MAIL As GridViewTextBoxColumn

    'Требуется для конструктора форм Windows Forms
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
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents GbUslOtbora As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents GBTypeDoing As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Check boxes do not exclude one another, so any combination of these three can be ticked at
    ''' once, unlike radio buttons that share a container.
    ''' </summary>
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
    Friend WithEvents cmbKodContract As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TextBox type does not limit what is typed into these boxes, so any code that reads them
    ''' has to validate the text itself.
    ''' </summary>
    Friend WithEvents txtD_END_BEG As System.Windows.Forms.TextBox
    Friend WithEvents txtD_END_END As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
