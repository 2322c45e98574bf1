' Windows Forms form part that declares the form's controls and working fields, builds its
' controls through InitializeComponent in the constructor, and releases its component container
' when disposed.
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports BCCAS

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One table style object is created per form instance together with the form.
    ''' </summary>
    Dim ts As New DataGridTableStyle()
    Dim tsColumnsCount As Integer = 0
    Dim GridDocCount As Integer = 0


    ''' <summary>
    ''' The stream and writer are declared without instances, so they stay Nothing until assigned
    ''' and must be checked before writing or closing.
    ''' </summary>
    Dim fsw As FileStream
    Dim sw As StreamWriter
    Dim strProtokolFileName As String = ""

    ''' <summary>
    ''' Integer fields start at zero in Visual Basic, so the totals need no explicit reset before
    ''' their first use.
    ''' </summary>
    Dim iTotalCountAll As Integer
    Dim iTotalCountOK As Integer
    Dim iTotalCountBAD As Integer

    Dim sVersionPS As String = ""
    Dim sVersionSPD As String = ""
    Dim sVersionSVO As String = ""
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until it is assigned or resized with
    ''' ReDim.
    ''' </summary>
    Dim arLoad_DOCs() As IMPORT_EXPORT_DATA.strLoad_Documents

    ''' <summary>
    ''' May remain Nothing if no non-visual components were created, which is why Dispose checks it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents btnClose As System.Windows.Forms.Button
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
    Friend WithEvents btnShowSPR_CONFIRM As System.Windows.Forms.Button
    Friend WithEvents ChkSPR_CONFIRM As System.Windows.Forms.CheckBox
    Friend WithEvents tbCount_SPR_CONFIRM As System.Windows.Forms.TextBox
    Friend WithEvents btnControl As System.Windows.Forms.Button
    Friend WithEvents btnShowPS As System.Windows.Forms.Button
    Friend WithEvents tbCount_PS As System.Windows.Forms.TextBox
    Friend WithEvents ChkPS As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFolderWordFiles As System.Windows.Forms.Button
    Friend WithEvents tbPathToWordFiles As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnTunerPS As System.Windows.Forms.Button
    Friend WithEvents btnTunerSPR_CONFIRM As System.Windows.Forms.Button
    Friend WithEvents btnRefrech As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ChkSPR_VAL_OPR As System.Windows.Forms.CheckBox
    Friend WithEvents tbCount_SPR_VAL_OPR As System.Windows.Forms.TextBox
    Friend WithEvents btnShowSPR_VAL_OPR As System.Windows.Forms.Button
    Friend WithEvents btnTunerSPR_VAL_OPR As System.Windows.Forms.Button
    Friend WithEvents ChkSPR_RUB As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit dispose releases the container; the finalizer path passes False and
        ' skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both paths so the form's own window resources are freed.
        MyBase.Dispose(disposing)
    End Sub

End Class
