' Declares the designer-side half of a form that implements MDI.IMDI. The form's fields are grid
' columns: text columns, plus image columns for KOR, VO_PR_CLOSE, VO_PR_LOAD and PRIZ_BCARD. The
' constructor runs InitializeComponent. Dispose releases the shared component container before
' handing off to the base form. One shared Filter value is visible to every instance and to other
' code.
Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmMDI_SVO
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    ''' <summary>
    ''' Stays Nothing unless some component is registered with it, which is why Dispose checks it
    ''' before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers elsewhere in the partial class subscribe to these columns' events
    ''' with Handles clauses. Friend keeps the columns reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents SVO_N_PS As GridViewTextBoxColumn
    Friend WithEvents SPR_ID As GridViewTextBoxColumn
    Friend WithEvents D_PRED As GridViewTextBoxColumn
    Friend WithEvents D_PRED_BANK As GridViewTextBoxColumn
    Friend WithEvents D_ACCEPT As GridViewTextBoxColumn
    Friend WithEvents N_ROWS As GridViewTextBoxColumn
    Friend WithEvents N_SCHET As GridViewTextBoxColumn
    Friend WithEvents KODS_IN_BANK As GridViewTextBoxColumn
    Friend WithEvents KOR As GridViewImageColumn
    Friend WithEvents N_KOR As GridViewTextBoxColumn
    Friend WithEvents FIO_BANK As GridViewTextBoxColumn
    Friend WithEvents DOL_BANK As GridViewTextBoxColumn
    Friend WithEvents FIO_RES_1 As GridViewTextBoxColumn
    Friend WithEvents DOL_RES_1 As GridViewTextBoxColumn
    Friend WithEvents FIO_RES_2 As GridViewTextBoxColumn
    Friend WithEvents DOL_RES_2 As GridViewTextBoxColumn
    Friend WithEvents DKOR As GridViewTextBoxColumn
    Friend WithEvents SPR_GUID As GridViewTextBoxColumn
    Friend WithEvents PRIZ_138 As GridViewTextBoxColumn
    Friend WithEvents D_LOAD As GridViewTextBoxColumn
    Friend WithEvents D_AUTHORISE As GridViewTextBoxColumn
    Friend WithEvents UPOLNOMB_ID As GridViewTextBoxColumn
    Friend WithEvents UPOLNOMR_ID1 As GridViewTextBoxColumn
    Friend WithEvents VO_BANK_ID As GridViewTextBoxColumn
    Friend WithEvents VO_RESIDENT_ID As GridViewTextBoxColumn
    Friend WithEvents VO_ID As GridViewTextBoxColumn
    Friend WithEvents VO_PR_CLOSE As GridViewImageColumn
    Friend WithEvents VO_PR_LOAD As GridViewImageColumn
    Friend WithEvents NPP As GridViewTextBoxColumn
    Friend WithEvents N_UVED As GridViewTextBoxColumn
    Friend WithEvents D_UVED As GridViewTextBoxColumn
    Friend WithEvents D_SPR As GridViewTextBoxColumn
    Friend WithEvents DIRECTION As GridViewTextBoxColumn
    Friend WithEvents KODOP As GridViewTextBoxColumn
    Friend WithEvents VALP As GridViewTextBoxColumn
    Friend WithEvents SUMP As GridViewTextBoxColumn
    Friend WithEvents VO_N_SCHET As GridViewTextBoxColumn
    Friend WithEvents N_PS As GridViewTextBoxColumn
    Friend WithEvents N_DOG As GridViewTextBoxColumn
    Friend WithEvents D_DOG As GridViewTextBoxColumn
    Friend WithEvents VALK As GridViewTextBoxColumn
    Friend WithEvents SUMK As GridViewTextBoxColumn
    Friend WithEvents D_AVANS As GridViewTextBoxColumn
    Friend WithEvents D_OZHID As GridViewTextBoxColumn
    Friend WithEvents PR_PRED_DOC As GridViewTextBoxColumn
    Friend WithEvents PRIM As GridViewTextBoxColumn
    Friend WithEvents D_IZM_FOR_KOR As GridViewTextBoxColumn
    Friend WithEvents D_SPR_DR_BANK As GridViewTextBoxColumn
    Friend WithEvents PRIZ_BCARD As GridViewImageColumn
    Friend WithEvents VO_D_LOAD As GridViewTextBoxColumn
    Friend WithEvents VO_D_AUTHORISE As GridViewTextBoxColumn
    Friend WithEvents U_ISB_ID As GridViewTextBoxColumn
    Friend WithEvents D_UNLOAD_SELNEZO As GridViewTextBoxColumn
    Friend WithEvents SPR_ID_SELNEZO As GridViewTextBoxColumn
    Friend WithEvents NPP_SELNEZO As GridViewTextBoxColumn
    Friend WithEvents UNI_ID As GridViewTextBoxColumn
    Friend WithEvents SCHET_ID As GridViewTextBoxColumn

    ''' <summary>
    ''' Shared, so one value serves all open instances, and changing it from any instance changes it
    ''' for every other. It starts as FilterSVO.All until some code assigns another value.
    ''' </summary>
    Public Shared Filter As FilterSVO = FilterSVO.All

    ''' <summary>
    ''' InitializeComponent must run first so the declared columns exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes MyBase.Dispose run even if disposing the container throws. When
        ' disposing is False, the container is left alone and only the base cleanup runs.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
