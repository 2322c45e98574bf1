' Declares the state of a Windows Forms window: data sets, report and file-name settings,
' output-format radio buttons, and a grid whose columns hold bank, resident, period, contact and
' violation-count details. The constructor builds the controls through InitializeComponent, and
' Dispose releases the designer component container before the base form cleans up.
Imports Microsoft.VisualBasic
Imports System.Web
Imports ClosedXML.Excel
Imports System.Web.HttpUtility
Imports ELSANOR.GLOBAL
Imports System.Xml.Serialization

Partial Public Class FrmUVED_VIOLATIONS
    Inherits System.Windows.Forms.Form

    Private GridDocCount As Integer = 0
    Private CurrentColumn As Integer
    Private strDirPreview As String = ""
    ''' <summary>
    ''' These data sets are created with the form, so they are never Nothing before first use.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_VIOLATIONS As New DataSet
    ''' <summary>
    ''' Declared with upper bound 0, this array starts with one element, while the array on the next
    ''' line stays Nothing until assigned.
    ''' </summary>
    Private aStructReplWord(0) As [GLOBAL].StructReplWord
    Private aStructFillTableWord() As [GLOBAL].StructFillTableWord
    Private structFileNameUVED_VIOLATIONS As gFileNameUVED


    Dim DS_TypeResidents As New DataSet

    Friend WithEvents btnMonth_DATE_MAKE As Button
    Friend WithEvents cmbDecade As ComboBox

    Private PR_REZ As String
    Private PR_NOTREZ As String

    Private TYPE_B As String
    Private TYPE_F As String
    Private TYPE_I As String
    Private TYPE_P As String
    Private TYPE_U As String

    Private WithEvents btnTunerHelp As PictureBox
    Friend WithEvents rbtnPDF As RadioButton
    Friend WithEvents rbtnDOC As RadioButton

    ''' <summary>
    ''' WithEvents lets methods attach to the grid's and columns' events through Handles clauses.
    ''' </summary>
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents BANK_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents YEAR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MONTH As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DECADE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents COUNT_VIOLATIONS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn

    Private NameReport As String = ""

    ''' <summary>
    ''' Every WithEvents control field is Nothing until InitializeComponent has run, so it must come
    ''' first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, not from the finalizer, and
        ' only when a container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is disposed in every case, whatever the branch above did.
        MyBase.Dispose(disposing)
    End Sub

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
End Class
