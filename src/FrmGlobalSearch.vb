' Declares part of a Windows Forms form class whose fields reference grid columns of two kinds
' from BCCAS.Data, text columns and image columns, plus a component container. Every column field
' is declared WithEvents, so methods of this class can handle the columns' events with Handles
' clauses, and other code in the same assembly can reach each column by its field name.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As a class field this starts as Nothing and stays so until some code assigns a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a different column object to any of these WithEvents fields moves Handles-bound
    ''' handlers from the old object to the new one automatically.
    ''' </summary>
    Friend WithEvents PR_N_RAZDEL_VBK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_NOT_CALC As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_NOT_SALDO As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PRIM_VBK_GR12 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents LAST_D_LOAD_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOR_GTD As BCCAS.Data.GridViewImageColumn
    Friend WithEvents N_KOR_GTD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn24 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KONTR_SROK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PR_911 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_134 As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_PDT As BCCAS.Data.GridViewImageColumn
    Friend WithEvents PR_PERERAB As BCCAS.Data.GridViewImageColumn
    Friend WithEvents D_VVOZ_TOV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_TAX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_TAX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_PRED_STAT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_D_LOAD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_D_AUTHORISE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents GridViewTextBoxColumn47 As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PD_SPR_GUID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_UNLOAD_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NPP_SELNEZO As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UNI_ID As BCCAS.Data.GridViewTextBoxColumn

End Class
