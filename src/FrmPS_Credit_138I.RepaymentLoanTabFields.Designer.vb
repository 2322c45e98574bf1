Partial Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbF2_R62_G2 As System.Windows.Forms.TextBox
    Friend WithEvents TabGRAF_VOZVRAT As System.Windows.Forms.TabPage
    Friend WithEvents TabDopInformation As System.Windows.Forms.TabPage
    Friend WithEvents TabLabelInvestirovanie As System.Windows.Forms.TabPage
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TabZAIM As System.Windows.Forms.TabPage
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents chkF2_R66_INVEST As System.Windows.Forms.CheckBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents tbF2_R67_SUM As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents tbD_VOZV As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_VOZV As System.Windows.Forms.TextBox
    Friend WithEvents tbD_PROC As System.Windows.Forms.TextBox
    Friend WithEvents tbSUM_PROC As System.Windows.Forms.TextBox
    Friend WithEvents btnAddVozv As System.Windows.Forms.Button
    Friend WithEvents btnEditVozv As System.Windows.Forms.Button
    Friend WithEvents btnDelVozv As System.Windows.Forms.Button
    Friend WithEvents gridGRAF_VOZVR As System.Windows.Forms.DataGrid
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents tbKODStrZaim As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents tbSUMPZaim As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents tbSUM_PROCZaim As System.Windows.Forms.TextBox
    Friend WithEvents tbNameSTRZaim As System.Windows.Forms.TextBox
    Friend WithEvents gridZAIM As System.Windows.Forms.DataGrid
    Friend WithEvents cmbInPartner As System.Windows.Forms.ComboBox
    Friend WithEvents TabPS_Credit As System.Windows.Forms.TabControl
    Friend WithEvents btnDelZaim As System.Windows.Forms.Button
    Friend WithEvents btnEditZaim As System.Windows.Forms.Button
    Friend WithEvents btnAddZaim As System.Windows.Forms.Button
    Friend WithEvents cmbVALK_VOZV As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameVALK_VOZV As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
End Class
