' Declares the state and controls of a Windows Forms window, plus its construction and disposal:
' the constructor builds the controls through InitializeComponent, and Dispose releases the
' designer's components container before the base form cleans up.
Imports System.Data.OleDb
Imports System
Imports BCCAS
Imports BCCAS.UserMessage
Imports BCCAS.UserRights
Imports System.Drawing.SystemIcons
Imports CrCtrl = CrystalDecisions.CrystalReports.Engine
Imports BCCAS.Way4
Imports BCCAS.SQL
Imports BCCAS.SQL.Functions
Partial Public Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

#Region " DESCRIPTION "
    '
    '   Класс для работы с окном отбора данных по уведомлениям НП и РП о сальдо транзитных счетов нерезидентов - НАЧАЛО
    ' 
#End Region

#Region " USER DEFINED VARIABLES DECLARATIONS "

    ''' <summary>
    ''' Shared, so one value starting as True is seen by every instance of this form.
    ''' </summary>
    Public Shared Priz_Color As Boolean = True
    Dim GridDocCount As Integer = 0
    Dim CurrentColumn As Integer
    Private strDirPreview As String = ""

    ''' <summary>
    ''' Each form instance creates its own DataSet objects when the form is constructed.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_PS As New DataSet
    Dim DS_PS_SALDO As New DataSet
    ''' <summary>
    ''' Declared with upper bound 0, so the array already holds one element at index 0.
    ''' </summary>
    Dim aStructReplWord(0) As [GLOBAL].StructReplWord
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is assigned or ReDim'd.
    ''' </summary>
    Dim aStructFillTableWord() As [GLOBAL].StructFillTableWord

    'Захватывает код ИФНС выбранного счета - ограничение на фильтр MakeContent_SALDO_XML
    Dim intSavePS_ID As Integer = 0

    'структура, в которой хранится информация о файле, на основе которого 
    'строятся проводки, вводимые в операционном дне
    Dim structFileNameUVED_SALDO As [GLOBAL].gFileNameUVED


    Dim DS_TypeResidents As New DataSet
    Dim PR_REZ As String
    Dim PR_NOTREZ As String
    Dim TYPE_B As String
    Dim TYPE_F As String
    Dim TYPE_I As String
    Dim TYPE_P As String
    Dim TYPE_U As String

    Dim NameReport As String = ""

#End Region

    ''' <summary>
    ''' WithEvents lets Handles clauses bind handlers, and assigning a new control to the field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_PS_EQ_NULL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_PS_GT_NULL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_PS_LT_NULL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' InitializeComponent must run here before any WithEvents control field is used, since it
    ''' creates those controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose with an existing container,
        ' while the base Dispose runs in every case.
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
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label

End Class
