' A partial Windows Forms class that holds the selection and file state for an export form, along
' with its designer-declared controls. The constructor builds the controls, and Dispose releases
' the component container before the base form cleans up.
Imports System.IO.File
Imports System.IO

Partial Public Class FrmSELNEZO_EXPORT
    Inherits System.Windows.Forms.Form

    Private SelectedResident_ID As Integer  'Резидент - за проверка дали е избран от комбото. Комбото връща стойност 0(Zero)
    ''' <summary>
    ''' Declared without a size, so it stays Nothing until code allocates it. Check for Nothing
    ''' before reading Length or indexing.
    ''' </summary>
    Private aListPS() As Integer  'За идентификатори на обредени ПС

    Private FileNumber As Integer
    ''' <summary>
    ''' Both file-name fields start as empty strings rather than Nothing, so string operations on
    ''' them are valid before any name is assigned.
    ''' </summary>
    Private strProtokolFileName As String = ""
    Private strXmlFileName As String = ""   '14.08.2023
    Private strFIX_DATETIME As String = ""  '2025-05-28
    ''' <summary>
    ''' The initializer runs once, when the form object is constructed. Unless it is reassigned, it
    ''' holds the form's creation time rather than the time of any later action.
    ''' </summary>
    Private dtFIX_DATETIME As Date = Now    '2025-05-28
    Private FSW As FileStream
    Private SW As StreamWriter

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbSelectPS As System.Windows.Forms.RadioButton
    Friend WithEvents btnProtokol As System.Windows.Forms.Button
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents grpSelectPS As System.Windows.Forms.GroupBox
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents tbTELEX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFolderBrowser As System.Windows.Forms.Button
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkOnlyChangeInf As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatPS As System.Windows.Forms.CheckBox
    Friend WithEvents TxtXMLFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmbByPart As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblByPart As System.Windows.Forms.Label
    Friend WithEvents UpDownMaxCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblAllInfo2 As System.Windows.Forms.Label
    Friend WithEvents LblAllInfo1 As System.Windows.Forms.Label
    Friend WithEvents LblMaxCount As System.Windows.Forms.Label
    Friend WithEvents chkFixDate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFolderBrowserProtocol As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblXMLFileName As System.Windows.Forms.Label
    Friend WithEvents LblPath As System.Windows.Forms.Label
    Friend WithEvents tbPathProtocol As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog

    ''' <summary>
    ''' InitializeComponent must run before any code touches the WithEvents controls; until then
    ''' they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are disposed only on an explicit Dispose, not from the finalizer. The
        ' container may be Nothing when the designer created no components that need it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not the container existed, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
