' Holds the shared state and the control fields for a Windows Forms form, along with its
' construction and disposal. The constructor runs InitializeComponent. Dispose releases the
' components container and then hands off to the base Form. The counters, strings, datasets and
' table declared here are fields, so any member of this partial class can share them.
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_173_19_1
    Inherits System.Windows.Forms.Form

    Dim GridDocCount As Integer = 0
    Dim strDirPreview As String = ""
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' The upper bound is 0, so the array starts with one element at index 0 rather than being
    ''' empty.
    ''' </summary>
    Dim aStructReplWord(0) As [GLOBAL].StructReplWord
    Dim DT_173_19_1 As DataTable
    Dim structFileNameUVED_ALL_173_19_1 As [GLOBAL].gFileNameUVED
    ''' <summary>
    ''' Like DS_Residents, this DataSet is created at declaration, so it exists from construction.
    ''' DT_173_19_1 stays Nothing until something assigns it.
    ''' </summary>
    Dim DS_TypeResidents As New DataSet
    Dim PR_REZ, PR_NOTREZ As String

    ''' <summary>
    ''' One Dim declares several String fields. Each starts as Nothing because it has no
    ''' initializer.
    ''' </summary>
    Dim TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U As String
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new object to the field
    ''' moves its handlers to that object.
    ''' </summary>
    Friend WithEvents Label9 As Label
    Friend WithEvents mskDAYS_BEFORE_D_OZHID As MaskedTextBox
    Friend WithEvents btnMonth_DATE_MAKE As Button
    Friend WithEvents chk173_1_3_PROC As CheckBox
    Friend WithEvents chk173_1_3_OSN As CheckBox
    Private WithEvents btnTunerHelp As PictureBox
    Friend WithEvents rbtnPDF As RadioButton
    Friend WithEvents rbtnDOC As RadioButton
    Friend WithEvents chk173_1_1 As CheckBox
    Friend WithEvents GridDoc As GridView
    Friend WithEvents LbCount As Label
    Friend WithEvents BANK_ID As GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As GridViewTextBoxColumn
    Friend WithEvents NAMER As GridViewTextBoxColumn
    Friend WithEvents NAMER_S As GridViewTextBoxColumn
    Friend WithEvents TELEX As GridViewTextBoxColumn
    Friend WithEvents INN As GridViewTextBoxColumn
    Friend WithEvents KPP As GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As GridViewTextBoxColumn
    Friend WithEvents PS_COUNT As GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As GridViewTextBoxColumn
    Friend WithEvents E_MAIL As GridViewTextBoxColumn
    Friend WithEvents INDEX As GridViewTextBoxColumn
    Dim NameReport As String = ""

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. On the finalizer path they
        ' must not be touched, and components may still be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the Form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
