' Part of the MDI child form's class that implements MDI.IMDI: it declares the form's grid columns
' as fields, an empty DataTable and a filter setting shared by all instances of the form, and it
' handles construction and disposal. The constructor runs InitializeComponent before any other
' form code can touch the column fields. Dispose frees the component container and then always
' hands off to the base form. Filter is Shared, so a value set through one open window is the one
' every other instance reads.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Web.HttpUtility
Imports ClosedXML.Excel
Imports BCCAS.Modules
Imports System.ComponentModel
Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMDI_PD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each column is a Friend WithEvents field, so other code in the assembly can reach it and
    ''' methods can attach to its events with Handles clauses.
    ''' </summary>
    Friend WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents O_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VID_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOPSOGL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_ACCEPT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents [TYPE] As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMP_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUMK_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIZ_POST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KODS As BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' KOR is an image column rather than a text column, as are PR_NOT_CALC, PR_NOT_SALDO, KOR_GTD
    ''' and the PR_911 to PR_PERERAB group; they render pictures instead of cell text.
    ''' </summary>
    Friend WithEvents KOR As BCCAS.Data.GridViewImageColumn
    Friend WithEvents D_SPR_PREV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_IZM_FOR_KOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_N_RAZDEL_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_NOT_CALC As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_NOT_SALDO As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PRIM_VBK_GR12 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents LAST_D_LOAD_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR_GTD As BCCAS.Data.GridViewImageColumn
    Friend WithEvents N_KOR_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KONTR_SROK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_911 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_134 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_PDT As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_PERERAB As BCCAS.Data.GridViewImageColumn
    Friend WithEvents D_VVOZ_TOV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_TAX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_TAX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_STAT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DKOR As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_LOAD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_AUTHORISE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_GUID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_UNLOAD_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UNI_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents THIRD_PARTY_ID As BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' Each form instance gets its own DataTable, created with no columns or rows before the
    ''' constructor body runs.
    ''' </summary>
    Private TOTAL As New DataTable

    ''' <summary>
    ''' Shared, so one value serves all instances of the form for the whole process; it starts at
    ''' FilterPD.All until some code assigns it.
    ''' </summary>
    Public Shared Filter As FilterPD = FilterPD.All

    ''' <summary>
    ''' InitializeComponent has to run first, because the WithEvents column fields stay Nothing
    ''' until it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' components throws.
        Try
            ' components stays Nothing when no component needed a container. When disposing is
            ' False (the finalizer path), managed objects are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class releases the window handle and child controls, so this call must not
            ' be skipped.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
