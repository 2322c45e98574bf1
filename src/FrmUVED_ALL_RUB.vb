' Declares the state and control references of a Windows Forms window. The controls include a grid
' with bank, resident, name, telex, INN, KPP, address, service office, payment count, date and
' e-mail columns, three month buttons, a PDF/DOC choice and a folder picker. The constructor
' builds the controls through InitializeComponent, and Dispose frees the components container
' before handing off to the base form.
Imports ELSANOR.[GLOBAL]
Imports ELSANOR.GLOBALSUBS

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ALL_RUB
    Inherits System.Windows.Forms.Form

    Dim GridDocCount As Integer = 0
    Dim CurrentColumn As Integer
    Dim strDirPreview As String = ""
    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent, so this
    ''' dataset exists before the controls are built.
    ''' </summary>
    Private DS_Residents As DataSet = New DataSet
    ''' <summary>
    ''' The bound 0 gives an array holding one element, not an empty array.
    ''' </summary>
    Private aStructReplWord(0) As StructReplWord
    Private DT_Oplata As DataTable
    Private structFileNameUVED_ALL_RUB As gFileNameUVED
    'Переменные для формы настроек шаблона
    Dim DS_TypeResidents As DataSet = New DataSet
    Dim PR_REZ As String
    Dim PR_NOTREZ As String
    'Типы записей локального шаблона
    Dim TYPE_B As String
    Dim TYPE_F As String
    Dim TYPE_I As String
    Dim TYPE_P As String
    Dim TYPE_U As String

    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_REFER_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_REFER_PO As System.Windows.Forms.Button
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
    Friend WithEvents chkMore6M As System.Windows.Forms.CheckBox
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
    Friend WithEvents OPL_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn

    Dim NameReport As String = ""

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

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal (disposing True), and the Nothing
        ' check covers forms whose container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form always releases its own
        ' window resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
