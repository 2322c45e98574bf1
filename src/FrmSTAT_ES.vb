' Holds the state of a Windows Forms window: shared string flags, an error table, datasets, a file
' stream and writer, a row counter and the designer controls, such as a grid with file columns,
' path text boxes, folder and file browser buttons and checkboxes. The constructor only runs
' InitializeComponent. Dispose releases the components container and then the base form.
Imports ClosedXML.Excel
Imports BCCAS.Msg
Imports BCCAS.Data
Imports System.IO.Compression

Partial Public Class FrmSTAT_ES

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value is seen by every instance of the form and is readable from outside code
    ''' without creating a form.
    ''' </summary>
    Public Shared blnPR_TRANSFER_SPR As String = ""
    Public Shared blnPR_TRANSFER_NOT_SALDO As String = ""

    ''' <summary>
    ''' The bound 7 is an upper index, so the array has eight elements, indices 0 through 7.
    ''' </summary>
    Private arARJError(7) As SF_ARJError
    Dim DSXml As New DataSet
    ''' <summary>
    ''' Kept as fields rather than locals, so the stream and its writer can be used across several
    ''' methods of the form.
    ''' </summary>
    Private fsw As System.IO.FileStream
    Private sw As System.IO.StreamWriter
    Dim strProtokolFileName As String = ""  'Имя протокола для записи в него

    Private GridDocCount As Integer = 0 'Глобальная переменная для определения порядкового номера строки
    Private intCountSelectES As Integer  'Количество выделенных для загрузки записей
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until sized with ReDim; indexing it earlier
    ''' throws a NullReferenceException.
    ''' </summary>
    Private arError() As Integer    'Ошибки по каждой записи

    ''' <summary>
    ''' Created together with the form and empty until filled.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_FIO As New DataSet

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents BtnFolderBrowserEM As System.Windows.Forms.Button
    Friend WithEvents tbPathToEM As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbKVIT As System.Windows.Forms.GroupBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowserKVIT As System.Windows.Forms.Button
    Friend WithEvents tbPathToKVIT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbErrorARJ As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFileBrowserARJ As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GbOtv As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents btnPrimShow As System.Windows.Forms.Button
    Friend WithEvents btnProt As System.Windows.Forms.Button
    Friend WithEvents gbKvitES As System.Windows.Forms.GroupBox
    Friend WithEvents gbKvitARJ As System.Windows.Forms.GroupBox

    Friend WithEvents tbARJName As System.Windows.Forms.TextBox
    Friend WithEvents btnTuner As System.Windows.Forms.Button
    Friend WithEvents chkMoveES As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectoryForES As System.Windows.Forms.TextBox
    Friend WithEvents GridDoc As GridView
    Friend WithEvents FileName As GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As GridViewTextBoxColumn
    Friend WithEvents FileLastWriteTime As GridViewTextBoxColumn
    Friend WithEvents FileLegth As GridViewTextBoxColumn
    Friend WithEvents NPP As GridViewTextBoxColumn
    Friend WithEvents NES As GridViewTextBoxColumn
    Friend WithEvents btnMakeErrKvitARJ As System.Windows.Forms.Button
    Friend WithEvents LbToolBar As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips components.Dispose when the container was never created. On the finalizer
        ' path, disposing is False and managed components are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not disposing is True, so the base form always gets its own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
