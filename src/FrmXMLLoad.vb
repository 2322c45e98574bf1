' Holds the state of a Windows Forms window for loading an XML file: a DataSet and grid table
' style for display, two XmlDocument instances with node references, stream handles and file names
' for a protocol file, and integer totals for all, OK and bad counts. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before the
' base form cleans up.
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared without a type, a class-level field is typed Object, so this holds the string "2.0"
    ''' as Object rather than String.
    ''' </summary>
    Dim CurVer = "2.0"

    Dim DSXml As New DataSet
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0
    Dim GridDocCount As Integer = 0

    ''' <summary>
    ''' The FileStream and StreamWriter stay Nothing until assigned, and Dispose below releases only
    ''' the component container, not these streams.
    ''' </summary>
    Dim fsw As FileStream

    Dim sw As StreamWriter
    Dim strProtokolFileName As String = ""          ' Имя протокола
    Dim strXmlFileName As String = ""           ' Имя выгрузочного файла
    Dim XMLDoc As New XmlDocument
    Dim LoadXMLDoc As New XmlDocument

    Dim XMLCurNode As XmlNode
    Dim XMLCurNodeList As XmlNodeList
    Dim LoadXMLCurNodeList As XmlNodeList

    Dim sOutFileName As String
    Dim iTotalCountAll As Integer
    Dim iTotalCountOK As Integer
    Dim iTotalCountBAD As Integer

    ''' <summary>
    ''' Declared without bounds, this array is Nothing until it is assigned or sized with ReDim.
    ''' </summary>
    Dim arLoad_Document() As IMPORT_EXPORT_DATA.strLoad_Document

    ''' <summary>
    ''' Both flags start False, the default for Boolean fields.
    ''' </summary>
    Dim blnD_REFER_AND_N_REFER_UNIQ As Boolean
    Dim blnDELETE_D_REFER_AND_N_REFER_UNIQ As Boolean

    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbAtten As System.Windows.Forms.Label

    Dim blnAutoFillKods As Boolean = False

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnProt As System.Windows.Forms.Button
    Friend WithEvents GbXmlFile As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPathProtocol As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderProtokol As System.Windows.Forms.Button
    Friend WithEvents GpStatusBar As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GbXmlContent As System.Windows.Forms.GroupBox
    Friend WithEvents LbCount As System.Windows.Forms.Label
    Friend WithEvents GridDoc As System.Windows.Forms.DataGrid
    Friend WithEvents btnShowOPLATA As System.Windows.Forms.Button
    Friend WithEvents btnShowSPR_CONFIRM As System.Windows.Forms.Button
    Friend WithEvents ChkOPLATA As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSPR_CONFIRM As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindXmlFile As System.Windows.Forms.Button
    Friend WithEvents tbCount_OPLATA As System.Windows.Forms.TextBox
    Friend WithEvents tbCount_SPR_CONFIRM As System.Windows.Forms.TextBox
    Friend WithEvents tbNameXmlFile As System.Windows.Forms.TextBox
    Friend WithEvents btnTuner As System.Windows.Forms.Button
    Friend WithEvents btnControl As System.Windows.Forms.Button
    Friend WithEvents ChkRESIDENTS As System.Windows.Forms.CheckBox
    Friend WithEvents tbCount_RESIDENTS As System.Windows.Forms.TextBox
    Friend WithEvents btnShowRESIDENTS As System.Windows.Forms.Button
    Friend WithEvents btnShowPS As System.Windows.Forms.Button
    Friend WithEvents tbCount_PS As System.Windows.Forms.TextBox
    Friend WithEvents ChkPS As System.Windows.Forms.CheckBox
    Friend WithEvents btnTunerPS As System.Windows.Forms.Button
    Friend WithEvents btnTunerOplata As System.Windows.Forms.Button
    Friend WithEvents btnTunerResidents As System.Windows.Forms.Button

    ''' <summary>
    ''' The WithEvents control fields are Nothing until InitializeComponent creates them, so it must
    ''' run before any control is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), and AndAlso
        ' skips the call when the container was never created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether disposing is True or False, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
