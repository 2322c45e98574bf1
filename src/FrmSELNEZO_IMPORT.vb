' Declares the state and controls of a Windows Forms dialog for importing a chosen XML file and
' reviewing its contents in a DataGrid. A DataSet, a grid table style with its visible-column
' count, a current-row counter, a checkbox flag, resident and base-number arrays, and a file
' stream with its writer are held as shared fields. The constructor only runs InitializeComponent,
' and Dispose releases the components container before the base form.
Imports System.Data.SqlClient     ' Data objects
Imports System.Globalization      ' CultureInfo class
Imports System.Data.OleDb
Imports System.IO

Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    'строки и таблицы для работы с XML документами
    Private DSXml As New System.Data.DataSet 'dataset для заполнения из файла и выгрузки в gridDoc  
    ''' <summary>
    ''' Both IDs start at 0 and stay 0 until assigned.
    ''' </summary>
    Private intBANK_ID As Integer = 0
    Private intRESIDENT_ID As Integer = 0

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is sized with ReDim or assigned.
    ''' </summary>
    Private aIMPORT_RESIDENT_ID() As Integer ' содержит код резидента и соответственно количество кодов резидентов для выгрузки
    Private aIMPORT_BaseNumber() As String

    'переменные для параметров DataGrid
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0       'количество видимых колонок в гриде
    Private GridDocCount As Integer = 0   'просто счетчик активной строки в gridDoc

    Private Flag_Check_List As Boolean = False   ' true -> установлены чекбоксы в колонке Chk
    ''' <summary>
    ''' The stream and its writer start as Nothing and must be opened before writing.
    ''' </summary>
    Private fsw As System.IO.FileStream
    Private sw As System.IO.StreamWriter
    Private strProtokolFileName As String = ""

    ''' <summary>
    ''' WithEvents lets handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents tbD_PRED_BANK_SPR As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbD_ACCEPT As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnMonth_D_ACCEPT As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_BANK_SPR As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_OFORM_PEREOFORM As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_PRED_BANK As System.Windows.Forms.Button

    Private strXmlFileName As String = "" 'имя импортируемого файла

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtNameB As System.Windows.Forms.TextBox
    Friend WithEvents TxtRegNum As System.Windows.Forms.TextBox
    Friend WithEvents TxtINN As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents ChkPS As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSPR_CONFIRM As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSPR_VAL_OPR As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSPR_RUB As System.Windows.Forms.CheckBox
    Friend WithEvents TxtCount_PS As System.Windows.Forms.TextBox
    Friend WithEvents TxtCount_SPR_CONFIRM As System.Windows.Forms.TextBox
    Friend WithEvents TxtCount_SPR_VAL_OPR As System.Windows.Forms.TextBox
    Friend WithEvents TxtCount_SPR_RUB As System.Windows.Forms.TextBox
    Friend WithEvents GbXmlContent As System.Windows.Forms.GroupBox
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent creates it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True on an explicit Dispose call and False during finalization, when the
    ''' managed components container must not be touched.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the call when no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are released even when
        ' components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
