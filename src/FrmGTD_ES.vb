' Declares the state and designer controls of a Windows Forms window for electronic-message files,
' receipts and archive errors. The constructor builds the controls through InitializeComponent,
' and Dispose releases the designer component container before the base form.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS.BASE_AIS
Imports BCCAS.BCCase
Imports BCCAS.BC_DECLARATION.XMSG_GTD_Declar
Imports BCCAS.BC_DECLARATION.XMSG_GTD_Quit
Imports BCCAS.BC_DECLARATION.XMSG_GTD_InfoMsg
Imports BCCAS.BC_DECLARATION.XMSG_GTD_Specification
Imports BCCAS.BC_DECLARATION.XMSG_IncomingDoc
Imports BCCAS.ServiceBTSP_New
Imports BCCAS.BCTableService
Imports BCCAS.BC_DECLARATION.XMSG_GTD_Construction_Multi

Partial Public Class FrmGTD_ES
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Eight ARJError slots, indices 0 through 7, because a Visual Basic array bound is the upper
    ''' index.
    ''' </summary>
    Private arARJError(7) As ARJError
    ''' <summary>
    ''' Created together with the form, so it is empty but never Nothing before first use.
    ''' </summary>
    Private DSXml As New DataSet
    ''' <summary>
    ''' The file stream and its writer hold nothing until they are assigned.
    ''' </summary>
    Private fsw As FileStream
    Private sw As StreamWriter
    Private strProtokolFileName As String = "" ' имя файла протокола ошибок
    ''' <summary>
    ''' The table style is created with the form, and its column counter starts at zero.
    ''' </summary>
    Private ts As System.Windows.Forms.DataGridTableStyle = New DataGridTableStyle()
    Private tsColumnsCount As Integer = 0
    Private GridDocCount As Integer = 0
    Private intCountSelectES As Integer 'количество выделенных ЭС для формирования одного архива
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is sized or assigned.
    ''' </summary>
    Private arError() As Integer
    ''' <summary>
    ''' Both datasets are created empty along with the form.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_FIO As New DataSet

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, which InitializeComponent creates.
    ''' </summary>
    Friend WithEvents BtnFolderBrowserEM As System.Windows.Forms.Button
    Friend WithEvents tbPathToEM As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbKVIT As System.Windows.Forms.GroupBox
    Friend WithEvents chkNewDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectory As System.Windows.Forms.TextBox
    Friend WithEvents BtnFolderBrowserKVIT As System.Windows.Forms.Button
    Friend WithEvents tbPathToKVIT As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents btnTuner As System.Windows.Forms.Button
    Friend WithEvents chkMoveES As System.Windows.Forms.CheckBox
    Friend WithEvents tbNewDirectoryForES As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The file name, times, length and both number columns below belong to this grid.
    ''' </summary>
    Friend WithEvents GridDoc As BCCAS.Data.GridView
    Friend WithEvents FileName As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileCreationTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLastWriteTime As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents FileLegth As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NES As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents btnMakeErrKvitARJ As System.Windows.Forms.Button

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Label5 As Label
    Friend WithEvents gbKvitES As GroupBox
    Friend WithEvents gbKvitARJ As GroupBox
    Friend WithEvents tbARJName As TextBox
    Friend WithEvents LbToolBar As Label

    ''' <summary>
    ''' Shared, so every instance of the form sees the same value, and it outlives a closed form.
    ''' Both are strings that start empty.
    ''' </summary>
    Public Shared blnPR_TRANSFER_SPR As String = ""   ' есть ли в базе признак записи
    Public Shared blnPR_TRANSFER_NOT_SALDO As String = ""   ' есть ли в базе признак записи

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        'Добавьте код инициализации после вызова InitializeComponent()
    End Sub

    'Форма переопределяет метод Dispose для очистки списка компонентов.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, not from the finalizer, and only
        ' if it was created.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is always called, whichever path ran above.
        MyBase.Dispose(disposing)
    End Sub

End Class
