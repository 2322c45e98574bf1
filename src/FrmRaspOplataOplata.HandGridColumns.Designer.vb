Partial Class FrmRaspOplataOplata
    Inherits System.Windows.Forms.Form

    Friend WithEvents AN_D_RASPR_THIS_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_SUM_OST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents gridHand As BCCAS.Data.GridView
    Friend WithEvents H_OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_SUM_RASPR_ALL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_SUM_RASPR_THIS_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_D_RASPR_THIS_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_SUM_OST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents H_SUMP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents gridHandN As BCCAS.Data.GridView
    Friend WithEvents HN_OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_OPL_DOG_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_NPP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_DIRECTION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_KODOP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_VALK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_SUMK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_SUM_RASPR_ALL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_SUM_RASPR_THIS_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_D_RASPR_THIS_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_SUM_OST As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_VALP As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents HN_SUMP As BCCAS.Data.GridViewTextBoxColumn
End Class
