Partial Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuTunGridOplata As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_UserOplata As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_DefaultOplata As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuTunGrid_ModOplata As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuItogi As System.Windows.Forms.MenuItem
    Friend WithEvents btnSelectVID_USLUG As System.Windows.Forms.Button
    Friend WithEvents gbLoad As System.Windows.Forms.GroupBox
    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents tbD_AUTHORISE As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents chkPRIZ_PROLONG As System.Windows.Forms.CheckBox
    Friend WithEvents gridPartners As BCCAS.Data.GridView
    Friend WithEvents btnDelPartner As System.Windows.Forms.Button
    Friend WithEvents btnDownPartner As System.Windows.Forms.Button
    Friend WithEvents btnUpPartner As System.Windows.Forms.Button
    Friend WithEvents btnAddPartner As System.Windows.Forms.Button
    Friend WithEvents btnAddKodContract As System.Windows.Forms.Button
    Friend WithEvents tbCOMMON_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtCOMMON_GUID As System.Windows.Forms.Label
    Friend WithEvents tabOPLATA_DOGOVOR As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOD_ForDOG_ID As System.Windows.Forms.RadioButton
    Friend WithEvents rbOD_ForDOG_NPP As System.Windows.Forms.RadioButton
    Friend WithEvents gridOPLATA_DOGOVOR As BCCAS.Data.GridView
End Class
