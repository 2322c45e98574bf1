' A form class that keeps a large set of Shared fields alongside its designer-built controls:
' Boolean switches for numbered checks, some paired with string values, grid table styles with
' column counts, record counters, filter indexes and references to grids, buttons and tab pages.
' Because these fields are Shared, one copy serves every instance of the form and outlives any
' single window. The constructor builds the controls, and Dispose releases the designer container
' before handing off to the base form.
Imports BCCAS.MainFrame
Imports System.Web.UI.WebControls
Imports ClosedXML.Excel



Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one value holds across all form instances and other code can read or set it
    ''' without an instance.
    ''' </summary>
    Public Shared blnCHECK_NO_EQ_KODS_1 As Boolean

    Public Shared blnCHECK_LIMIT_SUM_PS_2 As Boolean
    ''' <summary>
    ''' These values are kept as String, so any arithmetic on them needs a parse first.
    ''' </summary>
    Public Shared sVALW_CHECK_LIMIT_SUM_PS As String
    Public Shared sSUM_CHECK_LIMIT_SUM_PS As String

    Public Shared blnCHECK_LIMIT_SUM_3 As Boolean
    Public Shared sVALW_CHECK_LIMIT_SUM As String
    Public Shared sSUM_CHECK_LIMIT_SUM As String

    Public Shared blnCHECK_3_MONTH_4 As Boolean

    Public Shared blnCHECK_11030_11050_11060_PERMANENT_5 As Boolean
    Public Shared sCount_CHECK_11030_11050_11060_PERMANENT_5 As String
    Public Shared blnCHECK_11030_11050_11060_6 As Boolean
    Public Shared sCount_CHECK_11030_11050_11060_6 As String

    Public Shared blnCHECK_13020_12060_7 As Boolean

    Public Shared blnCHECK_CLIENT_OFFSHORE_8 As Boolean
    Public Shared blnCHECK_PARTNER_OFFSHORE_9 As Boolean
    Public Shared blnCHECK_PARTNER_BANK_OFFSHORE_10 As Boolean
    Public Shared blnCHECK_TERROR_11 As Boolean
    Public Shared blnCHECK_UNDER_CONTROL_12 As Boolean

    Private DSdbf As New DataSet

    ''' <summary>
    ''' Each table style is paired with an Integer column count for the same grid.
    ''' </summary>
    Public Shared FTS_MONITOR As DataGridTableStyle
    Public Shared FTS_MONITORColumnsCount As Integer

    Public Shared FTS_NOTSEND As DataGridTableStyle
    Public Shared FTS_NOTSENDColumnsCount As Integer

    Public Shared FTS_SEND As DataGridTableStyle
    Public Shared FTS_SENDColumnsCount As Integer

    Private DS_Residents As New DataSet
    Public Shared psbtnFilter As Windows.Forms.Button
    Public Shared psbtnRefreshGridSend As Windows.Forms.Button
    ''' <summary>
    ''' Starting at "" means these fields are never Nothing, even before their first assignment.
    ''' </summary>
    Private memResident_id As String = ""
    Private memAction As String = ""
    Private memDATA_BEG As String = ""
    Private memDATA_END As String = ""

    Public Shared FGrid As System.Windows.Forms.DataGrid
    Public Shared FGridMonitor As System.Windows.Forms.DataGrid
    Public Shared FGridNotSend As System.Windows.Forms.DataGrid
    Public Shared FGridSend As System.Windows.Forms.DataGrid

    Public Shared CountSend As Integer
    Public Shared CountNotSend As Integer
    Private CountMonitor As Integer

    Private ExcelAvailable As Boolean
    ''' <summary>
    ''' Filter indexes begin at 0 and the colour flags begin True.
    ''' </summary>
    Public Shared intFiltrMonitor As Integer = 0
    Public Shared intFiltrNotSend As Integer = 0
    Public Shared intFiltrSend As Integer = 0
    Public Shared Priz_Color_Мonitor As Boolean = True
    Public Shared Priz_Color_NotSend As Boolean = True

    Public Shared TabOpers As System.Windows.Forms.TabControl
    Public Shared PageSend As System.Windows.Forms.TabPage
    Public Shared PageNotSend As System.Windows.Forms.TabPage

    Public Shared sACTION As String

    Private strPathProtocol As String

    Private DS_FIO As New DataSet

#Region " Код, автоматически создаваемый конструктором форм Windows "

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose and only if it exists, while the
        ' base call runs in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip_Comm As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
#End Region

End Class
