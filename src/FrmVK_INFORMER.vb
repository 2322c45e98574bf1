' Designer half of a Windows Forms window that shows two BCCAS.Data.GridView grids, plus buttons,
' labels, a wait picture, a tooltip, a status checkbox and a context menu with one item. Every
' control and grid column is held in a WithEvents field, so event handlers in the class's other
' partial code can attach to them through Handles clauses. The class also keeps two private state
' fields: a detection-date string that starts empty and an update flag that starts False. The
' constructor calls InitializeComponent, and Dispose releases the components container before
' handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmVK_INFORMER
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field stays Nothing until InitializeComponent assigns a control to it, so event
    ''' handlers attached through Handles only fire after the constructor has run.
    ''' </summary>
    Friend WithEvents gridVK_INFORM As BCCAS.Data.GridView
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnFiltr As System.Windows.Forms.Button
    Friend WithEvents gridVK_INFORM_MAIN As BCCAS.Data.GridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents gbVK_INFORMER_MAIN As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenInExcel As System.Windows.Forms.Button
    Friend WithEvents ttVK_INFORMER As System.Windows.Forms.ToolTip
    Friend WithEvents btnGoToDoc As System.Windows.Forms.Button
    Friend WithEvents lbErr_Name As System.Windows.Forms.Label
    Friend WithEvents picWait As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_DETECTION As System.Windows.Forms.Label
    Friend WithEvents btnCheckUpdate As System.Windows.Forms.Button
    Friend WithEvents cntMnuVK_Informer As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuSetStatus As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkStatus As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Each grid column has its own field, so code can reach a column by this name rather than by
    ''' its index, and reordering columns in the designer does not break it.
    ''' </summary>
    Friend WithEvents MAIN_MSG_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MAIN_MSG_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MAIN_DESCRIPTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MAIN_DOC_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MAIN_DOC_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MESSAGES_COUNT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INF_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOG_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOG_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DETECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OGRN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MSG_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents MSG_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DESCRIPTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOC_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DOC_TYPE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KVALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents OPL_SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VID_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KONTR_SROK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' STATUS is the only column of type GridViewDisableCheckBoxColumn; every other column field
    ''' declared here is a GridViewTextBoxColumn.
    ''' </summary>
    Friend WithEvents STATUS As BCCAS.Data.GridViewDisableCheckBoxColumn

#Region "Переменные"
    ''' <summary>
    ''' Both fields are private, so only this class's own partial code can read or change them;
    ''' MAX_D_DETECTION starts as an empty string and isUpdate as False.
    ''' </summary>
    Private MAX_D_DETECTION As String = ""
    Private isUpdate As Boolean = False
#End Region

    ''' <summary>
    ''' InitializeComponent has to run first, because until it returns, the control fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if disposing the components
        ' container throws.
        Try
            ' Managed objects are released only on an explicit Dispose, where disposing is True,
            ' and not from the finalizer path; the Nothing check covers a form that never created
            ' a components container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
