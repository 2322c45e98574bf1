#Region " Windows Form Designer generated code "
Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

    Friend WithEvents tbU_ISB_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtU_ISB_ID As System.Windows.Forms.Label
    Friend WithEvents txtD_AUTHORISE As System.Windows.Forms.Label
    Friend WithEvents txtD_LOAD As System.Windows.Forms.Label
    Friend WithEvents tbD_LOAD As System.Windows.Forms.TextBox
    Friend WithEvents tbD_AUTHORISE As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutor As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents chkPRIZ_PROLONG As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelPartner As System.Windows.Forms.Button
    Friend WithEvents gridPartners As BCCAS.Data.GridView
    Friend WithEvents btnDownPartner As System.Windows.Forms.Button
    Friend WithEvents btnUpPartner As System.Windows.Forms.Button
    Friend WithEvents btnAddPartner As System.Windows.Forms.Button
    Friend WithEvents tbCOMMON_GUID As System.Windows.Forms.TextBox
    Friend WithEvents txtCOMMON_GUID As System.Windows.Forms.Label
    Friend WithEvents tabOPLATA_DOGOVOR As System.Windows.Forms.TabPage
    Friend WithEvents gridOPLATA_DOGOVOR As BCCAS.Data.GridView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbOD_ForDOG_ID As System.Windows.Forms.RadioButton
    Friend WithEvents rbOD_ForDOG_NPP As System.Windows.Forms.RadioButton
End Class
#End Region
