Partial Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnDel68 As System.Windows.Forms.Button
    Friend WithEvents btnEdit68 As System.Windows.Forms.Button
    Friend WithEvents btnAdd68 As System.Windows.Forms.Button
    Friend WithEvents btnKontrakt As System.Windows.Forms.Button
    Friend WithEvents cmbVALK68 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK68 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVALK64 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK64 As System.Windows.Forms.ComboBox
    Friend WithEvents CmbVALK63 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK63 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents tbPRIM As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents cmbVALK4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbD_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents cmbVID_USLUG As System.Windows.Forms.ComboBox
    Friend WithEvents TTKodUsl As ToolTip
    Friend WithEvents BtnRekvFromSprav As Button
    Friend WithEvents cmbF2_R62_G1 As ComboBox
    Friend WithEvents Label83 As Label
    Friend WithEvents PnlZadol As Panel
    Friend WithEvents btnAddZadol As Button
    Friend WithEvents btnEditZadol As Button
    Friend WithEvents btnDelZadol As Button
    Friend WithEvents gridZADOL As DataGrid
    Friend WithEvents Label56 As Label
    Friend WithEvents tbD_CLOSE_DR As TextBox
    Friend WithEvents lbN_PS_MOD As Label
    Friend WithEvents Label84 As Label
    Friend WithEvents tbD_PRED As TextBox
    Friend WithEvents Label85 As Label
    Friend WithEvents tbD_PRED_PEREOF As TextBox
    Friend WithEvents Label86 As Label
End Class
