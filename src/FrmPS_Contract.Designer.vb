Partial Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents cmbFIOUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFIOUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFIOUpolnomR2 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDatePodpisiB As System.Windows.Forms.TextBox
    Friend WithEvents tbDOLUpolnomB As System.Windows.Forms.ComboBox
    Friend WithEvents tbDOLUpolnomR1 As System.Windows.Forms.ComboBox
    Friend WithEvents tbF1_R3_G8 As System.Windows.Forms.CheckBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkF1_R3_G9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkF1_R3_G10 As System.Windows.Forms.CheckBox
    Friend WithEvents gridRAZRESH As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents cmbVALK4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK4 As System.Windows.Forms.ComboBox
    Friend WithEvents TabSpecInfo As System.Windows.Forms.TabPage
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents tbF1_R61_USL As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents tbF1_R63_D_LIST2 As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents cmbF1_R62_SROK As System.Windows.Forms.ComboBox
    Friend WithEvents LbForFocus As System.Windows.Forms.Label
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents cmbVID_USLUG As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TTKodUsl As System.Windows.Forms.ToolTip
    Friend WithEvents BtnRekvFromSprav As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents tbD_CLOSE_DR As System.Windows.Forms.TextBox
    Friend WithEvents lbN_PS_MOD As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents tbD_PRED As System.Windows.Forms.TextBox
End Class
