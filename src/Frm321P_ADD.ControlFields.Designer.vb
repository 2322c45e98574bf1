Partial Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbACC_B0 As System.Windows.Forms.ComboBox
    Friend WithEvents tbDATA As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmbDIRECTION As System.Windows.Forms.ComboBox
    Friend WithEvents BtnClrDOP_V As System.Windows.Forms.Button

    Friend WithEvents TabIN_PART As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindInPartner As System.Windows.Forms.Button
    Friend WithEvents tbNameSTR_IN_PART As System.Windows.Forms.TextBox
    Friend WithEvents tbKODS_IN_PART As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents cmbListInPartner As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDGR As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TxtOKPO As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TxtOGRNIP As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TxtOffice As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TxtKorpus As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TxtHouse As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TxtStreet As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TxtPunkt As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TxtRegion As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents tbOKATO_InPart As System.Windows.Forms.TextBox
    Friend WithEvents tbTYPE_InPart As System.Windows.Forms.TextBox
    Friend WithEvents tbKIO_InPart As System.Windows.Forms.TextBox
    Friend WithEvents tbINN_InPart As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindInPartBank As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents tbSWIFT As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents tbBIK As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents cmbIN_PART_BANKS As System.Windows.Forms.ComboBox
    Friend WithEvents BankCountry As System.Windows.Forms.TextBox
    Friend WithEvents tbBankKodCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbINN As System.Windows.Forms.TextBox
    Friend WithEvents btnAddDOP_V As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbNUMB_P As System.Windows.Forms.TextBox
    Friend WithEvents chkPR_CON As System.Windows.Forms.CheckBox

End Class
