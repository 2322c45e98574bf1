Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnSelD_CLOSE_END As System.Windows.Forms.Button
    Friend WithEvents tbD_CLOSE_END As System.Windows.Forms.TextBox
    Friend WithEvents btnSelD_CLOSE As System.Windows.Forms.Button
    Friend WithEvents linkRangePS_D_END As System.Windows.Forms.LinkLabel
    Friend WithEvents lbSeparatorPS_D_END As System.Windows.Forms.Label
    Friend WithEvents btnSelPS_D_END_END As System.Windows.Forms.Button
    Friend WithEvents tbPS_D_END_END As System.Windows.Forms.TextBox
    Friend WithEvents btnSelPS_D_END As System.Windows.Forms.Button
    Friend WithEvents gbPS As System.Windows.Forms.GroupBox
    Friend WithEvents GridUK As BCCAS.Data.GridView
    Friend WithEvents linkRangeD_DOC As System.Windows.Forms.LinkLabel
    Friend WithEvents lbSeparatorD_DOC As System.Windows.Forms.Label
    Friend WithEvents btnSelD_DOC_END As System.Windows.Forms.Button
    Friend WithEvents tbD_DOC_END As System.Windows.Forms.TextBox
    Friend WithEvents btnSelD_DOC As System.Windows.Forms.Button
    Friend WithEvents gbPD As System.Windows.Forms.GroupBox
    Friend WithEvents tabOplata As System.Windows.Forms.TabPage
    Friend WithEvents linkRangeD_REFER As System.Windows.Forms.LinkLabel
    Friend WithEvents lbSeparatorD_REFER As System.Windows.Forms.Label
    Friend WithEvents btnSelD_REFER_END As System.Windows.Forms.Button
    Friend WithEvents tbD_REFER_END As System.Windows.Forms.TextBox
    Friend WithEvents btnSelD_REFER As System.Windows.Forms.Button
    Friend WithEvents tbKODOP As System.Windows.Forms.TextBox
    Friend WithEvents lbKODOP As System.Windows.Forms.Label
    Friend WithEvents tbOPL_SUM As System.Windows.Forms.TextBox
    Friend WithEvents lbOPL_SUM As System.Windows.Forms.Label
    Friend WithEvents cmbOPL_NAMEV As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOPL_VAL As System.Windows.Forms.ComboBox
    Friend WithEvents lbOPL_VAL As System.Windows.Forms.Label
    Friend WithEvents tbD_REFER As System.Windows.Forms.TextBox
    Friend WithEvents lbD_REFER As System.Windows.Forms.Label
    Friend WithEvents tbOPL_U_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents lbOPL_U_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents linkRangeRES_D_LOAD As System.Windows.Forms.LinkLabel
    Friend WithEvents lbSeparatorRES_D_LOAD As System.Windows.Forms.Label
    Friend WithEvents btnSelRES_D_LOAD_END As System.Windows.Forms.Button
    Friend WithEvents tbRES_D_LOAD_END As System.Windows.Forms.TextBox
    Friend WithEvents btnSelRES_D_LOAD As System.Windows.Forms.Button
    Friend WithEvents tbRES_D_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents lbRES_D_LOAD As System.Windows.Forms.Label
    Friend WithEvents linkRangeDOG_D_LOAD As System.Windows.Forms.LinkLabel
    Friend WithEvents lbSeparatorDOG_D_LOAD As System.Windows.Forms.Label
    Friend WithEvents btnSelDOG_D_LOAD_END As System.Windows.Forms.Button
End Class
