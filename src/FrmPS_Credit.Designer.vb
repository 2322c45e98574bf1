Partial Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents tbD_END As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbSUMK As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents tbKVALK As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents tbNameValw As System.Windows.Forms.TextBox
    Friend WithEvents TabRazreshenia As System.Windows.Forms.TabPage
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents gridRAZRESH As System.Windows.Forms.DataGrid
    Friend WithEvents tbDEND As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_RAZR As System.Windows.Forms.TextBox
    Friend WithEvents tbD_RAZR As System.Windows.Forms.TextBox
    Friend WithEvents tbN_RAZR As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents TabDopInformation As System.Windows.Forms.TabPage
    Friend WithEvents tbD_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbN_PS_MOD As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbN_PS_DR As System.Windows.Forms.TextBox
    Friend WithEvents TabInfClosePs As System.Windows.Forms.TabPage
    Friend WithEvents tbD_CLOSE As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TabPodpisi As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDatePodpisiR2 As System.Windows.Forms.TextBox
    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox

End Class
