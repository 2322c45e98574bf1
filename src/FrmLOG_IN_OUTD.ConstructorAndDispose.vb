Imports CrystalDecisions.CrystalReports.Engine
Imports BCCAS.Data
Imports BCCAS.Common.Class
Imports System
Imports System.Security.Permissions

Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

    'ТАБЛИЦЫ для ДАТАГРИД
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet
    Private DS_UpolnomB As New DataSet

    Private GridCount As Integer = 0

    Private DS_PS As New DataSet

    ''' <summary>
    ''' Each table style is paired with a column counter that starts at zero.
    ''' </summary>
    Private tsOplata As New DataGridTableStyle
    Private tsColumnsCountOplata As Integer = 0

    Private tsPD As New DataGridTableStyle
    Private tsColumnsCountPD As Integer = 0

    Private tsSPR_VAL_OPR As New DataGridTableStyle
    Private tsColumnsCountSPR_VAL_OPR As Integer = 0

    Private tsSPR_CONFIRM As New DataGridTableStyle
    Private tsColumnsCountSPR_CONFIRM As Integer = 0

    Private tsSPR_RUB As New DataGridTableStyle
    Private tsColumnsCountSPR_RUB As Integer = 0

    Private tsPS As New DataGridTableStyle
    Private tsColumnsCountPS As Integer = 0

    Private tsDOGOVOR As New DataGridTableStyle
    Private tsColumnsCountDOGOVOR As Integer = 0

    ''' <summary>
    ''' Defaults to False, so the form stays editable unless the caller sets this field.
    ''' </summary>
    Public PrReadOnly As Boolean = False 'режим только для чтения

    'Constructors
    Public Sub New(ByRef frmParent As FrmLOG_IN_OUT, ByVal pRow As DataGridViewRow)
        MyBase.New()

        'This call is required by the Win Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        CurrentRow = pRow
        ' Keeps a reference to the parent journal form, not a copy, so later calls act on the open
        ' parent window.
        fFrmLOG_IN_OUT = frmParent

    End Sub

    Dim p_LOG_ID As String = ""
    ''' <summary>
    ''' Exposes the entry identifier read-only; only code in this class can change p_LOG_ID.
    ''' </summary>
    Public ReadOnly Property gLOG_ID() As String
        Get
            Return p_LOG_ID
        End Get
    End Property

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; from a finalizer they may
        ' already be collected, so only the base class runs.
        If disposing Then
            ' The designer leaves components as Nothing when the form has no non-control
            ' components, so it must be checked first.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Win Form Designer

End Class
