' Declares the state and child controls of a Windows Forms form built around a resident grid whose
' text columns hold bank and resident ids, names, telex, INN, KPP, address, service office,
' document count, make date and e-mail. Around the grid sit a date text box, three month buttons,
' two check boxes and a PDF/DOC choice. The constructor only builds the controls. Dispose frees
' the components container before the base form cleans up.
Imports System.Runtime.InteropServices.Marshal

Partial Public Class FrmUVED_ALL_DT
    Inherits System.Windows.Forms.Form

    Private GridDocCount As Integer = 0
    Private FlagForPaint As Boolean = False
    Private CurrentColumn As Integer 'Текущий столбец
    Private strDirPreview As String = "" 'Директория выгрузки шаблонов
    Dim DS_Residents As New DataSet   'Таблица организаций (помимо списка показываеит данные по видам док-ов)
    ''' <summary>
    ''' A VB array declared with upper bound 0 starts with exactly one element.
    ''' </summary>
    Dim aStructReplWord(0) As [GLOBAL].StructReplWord

    Private DT_DT As DataTable
    ''' <summary>
    ''' Starts at 0 until a bank registration number is stored.
    ''' </summary>
    Private intSaveRESIDENT_ID As Integer = 0 'Сохраненный рег № банка
    Private structFileNameUVED_ALL_DT As [GLOBAL].gFileNameUVED
    Dim DS_TypeResidents As New DataSet

    'Группа редактирования типа реквизита
    Private PR_REZ As String
    Private PR_NOTREZ As String
    Private TYPE_B As String 'Расчетный счет 
    Private TYPE_F As String 'Депозитный счет 
    Private TYPE_I As String 'Счет в дилинговом центре
    Private TYPE_P As String 'Счет учета доходов
    Private TYPE_U As String 'Специальный счет
    ''' <summary>
    ''' Shared, so every instance of this form reads and writes the same flag, initially True.
    ''' </summary>
    Public Shared Priz_Color As Boolean = True
    Dim NameReport As String = ""

    ''' <summary>
    ''' InitializeComponent must run here, or the WithEvents control fields stay Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, so managed components are left
        ' alone. The Nothing check covers a form that never created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both cases, after this form's own components are released.
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these control fields.
    ''' </summary>
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents txtD_REFER_BEG As System.Windows.Forms.TextBox
    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_LOAD_PO As System.Windows.Forms.Button
    Friend WithEvents btnMonth_DATE_LOAD_C As System.Windows.Forms.Button
    Friend WithEvents chkDTinVBK As System.Windows.Forms.CheckBox
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
    Friend WithEvents chkDTnoSPD As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDOC As System.Windows.Forms.RadioButton
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    ''' <summary>
    ''' The grid's columns from here down are all text-box columns of the BCCAS.Data grid.
    ''' </summary>
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DT_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn
End Class
