Partial Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

    Friend WithEvents GBoxKONTR_SROK As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxSELNEZO As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxPS_DR As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxOsnov As System.Windows.Forms.GroupBox
    Friend WithEvents TabUpolnom As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDOLUpolnomR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOLUpolnomB As System.Windows.Forms.TextBox
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents па As System.Windows.Forms.Label
    Friend WithEvents tbKKURS As System.Windows.Forms.TextBox
End Class
