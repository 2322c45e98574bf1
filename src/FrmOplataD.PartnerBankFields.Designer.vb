Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    Friend WithEvents gbIN_PART_BANK As System.Windows.Forms.GroupBox
    Friend WithEvents btnAddIN_PART_BANK As System.Windows.Forms.Button
    Friend WithEvents cmbIN_PART_BANK As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbIN_PART_INN As System.Windows.Forms.TextBox
    Friend WithEvents txtBIK As System.Windows.Forms.Label
    Friend WithEvents tbBIK As System.Windows.Forms.TextBox
    Friend WithEvents txtSWIFT As System.Windows.Forms.Label
    Friend WithEvents tbSWIFT As System.Windows.Forms.TextBox
    Friend WithEvents txtHP As System.Windows.Forms.Label
    Friend WithEvents tbHP As System.Windows.Forms.TextBox
    Friend WithEvents txtKODS As System.Windows.Forms.Label
    Friend WithEvents txtIN_PART_BANK As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbKODS_Name As System.Windows.Forms.ComboBox
    Friend WithEvents chkPRIZ_OUT As System.Windows.Forms.CheckBox
    Friend WithEvents cmbKODS As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tbPRIM_USL As System.Windows.Forms.TextBox
    Friend WithEvents btnAddInPartner As System.Windows.Forms.Button
    Friend WithEvents cmbListInPartner As System.Windows.Forms.ComboBox
    Friend WithEvents gbZarubezhSchet As System.Windows.Forms.GroupBox
    Friend WithEvents cmbVID_USLUG As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVID_DIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents tbKODS_IN_PART As System.Windows.Forms.TextBox
    Friend WithEvents tbNameSTR_IN_PART As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents tbD_VAL As System.Windows.Forms.TextBox
    Friend WithEvents tb As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmbKOD_VAL As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNameKOD_VAL As System.Windows.Forms.ComboBox
    Friend WithEvents tbSUM_VAL As System.Windows.Forms.TextBox
    Friend WithEvents btnAddSCHET As System.Windows.Forms.Button
    Friend WithEvents btnFindSchet As System.Windows.Forms.Button
    Friend WithEvents btnFindInPartner As System.Windows.Forms.Button
    Friend WithEvents btnFindInPartBank As System.Windows.Forms.Button
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tbD_REFER_FIRST As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
End Class
