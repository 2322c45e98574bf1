' Holds the state of a Windows Forms window with a grid of bank, resident, name, INN, KPP, postal
' address, service office, payment-count, date and e-mail columns, a PDF or DOC choice and a
' folder picker. The constructor builds the controls, and Dispose releases the component container
' before the base form cleans up.
Imports BCCAS
Imports ELSANOR.CFG
Imports ELSANOR.[GLOBAL]
Imports ELSANOR.G_O
Imports ELSANOR.MONTH_SHIFT
Imports ELSANOR.CRPT_EXPORT
Imports System.Resources
Imports ELSANOR.J_R

Partial Public Class FrmUVED_ALL_VAL
    Inherits System.Windows.Forms.Form

    Private GridDocCount As Integer = 0        '- Количество строк в GridDoc
    Private CurrentColumn As Integer            '- Индекс колонки в GridDoc 
    Private strDirPreview As String = ""          '-директория для предпросмотра документов
    Private DS_Residents As New DataSet        '-набор данных лицензиатов
    ''' <summary>
    ''' An upper bound of zero gives the array one element, not an empty array.
    ''' </summary>
    Private aStructReplWord(0) As StructReplWord
    ''' <summary>
    ''' Holds Nothing until a table is assigned.
    ''' </summary>
    Private DT_Oplata As DataTable              'Таблица для хранения номеров оплат-пени и их сумм, выданных под данный счет-извещение

    ''' <summary>
    ''' At class level Dim gives private access, like the fields around it.
    ''' </summary>
    Dim structFileNameUVED_ALL_VAL As [GLOBAL].gFileNameUVED

    Private DS_TypeResidents As New DataSet

    ''' <summary>
    ''' Neither resident code is set here, so both hold Nothing until assigned.
    ''' </summary>
    Private PR_REZ As String                                    '- Код резидентности контрагента (Резиденты)
    Private PR_NOTREZ As String                                 '- Код резидентности контрагента (Нерезиденты)

    Private TYPE_B As String
    Private TYPE_F As String
    Private TYPE_I As String
    Private TYPE_P As String
    Private TYPE_U As String

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers, and assigning another control to the
    ''' field moves them to it.
    ''' </summary>
    Friend WithEvents btnMonth_DATE_MAKE As Button
    Friend WithEvents btnMonth_D_REFER_C As Button
    Friend WithEvents btnMonth_D_REFER_PO As Button
    Private WithEvents btnTunerHelp As PictureBox
    Friend WithEvents rbtnPDF As RadioButton
    Friend WithEvents rbtnDOC As RadioButton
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
    Friend WithEvents OPL_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn

    Private NameReport As String = ""

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As Button
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ToolTip_Comm As ToolTip
    Friend WithEvents LbCount As Label
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents BtnFolderBrowser As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents Label4 As Label

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist before anything uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only from an explicit Dispose call, and the Nothing check
        ' covers a form that never created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
