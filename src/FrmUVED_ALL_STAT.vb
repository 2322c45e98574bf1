' Holds the state and controls of a Windows Forms form: a shared colour flag, grid counters and
' paint flags, datasets and a data table, report and type strings, and control fields declared
' WithEvents so that Handles clauses can attach to them. The constructor runs InitializeComponent
' first, and Dispose releases the components container before handing off to the base form.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ELSANOR.[GLOBAL]

Partial Public Class FrmUVED_ALL_STAT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so every instance of the form reads and writes this one value, which starts as True.
    ''' </summary>
    Public Shared Priz_Color As Boolean = True

    Dim GridDocCount As Integer = 0
    Dim FlagForPaint As Boolean = False

    Private CurrentColumn As Integer

    Private strDirPreview As String = ""

    Private DS_Residents As New DataSet()
    ''' <summary>
    ''' An upper bound of 0 means the array already holds one element when the form is created, not
    ''' zero.
    ''' </summary>
    Private aStructReplWord(0) As StructReplWord
    Private DT_STAT As DataTable
    Private intSaveRESIDENT_ID As Integer = 0
    Private structFileNameUVED_ALL_STAT As gFileNameUVED
    Private DS_TypeResidents As New DataSet()

    Private PR_REZ As String
    Private PR_NOTREZ As String

    Private TYPE_B As String
    Private TYPE_F As String
    Private TYPE_I As String
    Private TYPE_P As String
    Private TYPE_U As String

    Private NameReport As String = ""

    ''' <summary>
    ''' Dispose releases this container only when it is not Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control to any of these fields moves its Handles-bound
    ''' event handlers to the new object.
    ''' </summary>
    Friend WithEvents txtD_REFER_BEG As System.Windows.Forms.TextBox
    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_LOAD_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_LOAD_C As System.Windows.Forms.Button
    Friend WithEvents chkSTATinVBK As System.Windows.Forms.CheckBox
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
    Friend WithEvents chkSTATnoSPD As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDOC As System.Windows.Forms.RadioButton
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents STAT_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' InitializeComponent runs before the constructor returns, so these fields are set up before
    ''' any other code on the form uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' On the finalizer path, where disposing is False, the managed components are left alone.
        ' MyBase.Dispose still runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
