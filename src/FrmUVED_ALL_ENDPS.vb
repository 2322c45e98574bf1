' A Windows Forms form that holds its working state in fields: several DataSets, arrays of Word
' replacement and table-fill structures, a report name and a file-name structure, along with its
' controls, including a grid with bank and resident columns. The constructor creates the controls
' through InitializeComponent, and Dispose releases the component container before the base form.
Partial Public Class FrmUVED_ALL_ENDPS
    Inherits System.Windows.Forms.Form
    Private GridDocCount As Integer = 0
    Private CurrentColumn As Integer
    Private strDirPreview As String = ""
    Private DS_Residents As New System.Data.DataSet()
    ''' <summary>
    ''' A field declared with Dim at class level is Private, like the Private fields around it.
    ''' </summary>
    Dim DS_PS As New System.Data.DataSet()
    Dim DS_PS_ENDPS As New Data.DataSet
    ''' <summary>
    ''' The upper bound of 0 gives an array with one element, while aStructFillTableWord below has
    ''' no size and stays Nothing until it is assigned.
    ''' </summary>
    Private aStructReplWord(0) As [GLOBAL].StructReplWord
    Private aStructFillTableWord() As [GLOBAL].StructFillTableWord

    Private structFileNameUVED_ALL_ENDPS As [GLOBAL].gFileNameUVED
    Private DS_TypeResidents As New System.Data.DataSet
    ''' <summary>
    ''' All seven names share the As String type and start as Nothing.
    ''' </summary>
    Private PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U As String

    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_END_C As System.Windows.Forms.Button
    Friend WithEvents btnMonth_D_END_PO As System.Windows.Forms.Button
    Friend WithEvents txtD_END_END As System.Windows.Forms.TextBox
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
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
    Friend WithEvents COUNT_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents E_MAIL As BCCAS.Data.GridViewTextBoxColumn

    Private NameReport As String = ""

    'Требуется для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field stays Nothing
    ''' until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When disposing is False, only the base runs, so managed components are released only on an
    ''' explicit Dispose; the check also covers a form whose container was never created.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
