Partial Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TabPS_Contract = New System.Windows.Forms.TabControl
        Me.TabPageNull = New System.Windows.Forms.TabPage
        Me.TabContractRekvizit = New System.Windows.Forms.TabPage
        Me.btnSelectVID_USLUG = New System.Windows.Forms.Button
        Me.tbDATE_KONTR_SROK = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.cmbKONTR_SROK = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkCHECK_321P = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbD_BEGIN = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox
        Me.chkF1_R3_G10 = New System.Windows.Forms.CheckBox
        Me.chkF1_R3_G9 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbF1_R3_G8 = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.tbR3_G7 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.cmbKVALK = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.tbNameValw = New System.Windows.Forms.TextBox
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TabIn_PartnerRekvizit = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnAddIN_PART_BANK = New System.Windows.Forms.Button
        Me.tbTypeInPart1 = New System.Windows.Forms.TextBox
        Me.tbBankKodCountry = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.BankCountry = New System.Windows.Forms.TextBox
        Me.tbINN = New System.Windows.Forms.TextBox
        Me.btnFindInPartBank = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.tbCountryName = New System.Windows.Forms.TextBox
        Me.cmbIN_PART_BANKS = New System.Windows.Forms.ComboBox
        Me.tbCountryKod = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbNameInPart1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.gbOtherPartners = New System.Windows.Forms.GroupBox
        Me.btnDelPartner = New System.Windows.Forms.Button
        Me.gridPartners = New BCCAS.Data.GridView
        Me.DOG_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMES = New BCCAS.Data.GridViewTextBoxColumn
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAME_TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIZ_AFFILIATED = New BCCAS.Data.GridViewTextBoxColumn
        Me.btnDownPartner = New System.Windows.Forms.Button
        Me.btnUpPartner = New System.Windows.Forms.Button
        Me.btnAddPartner = New System.Windows.Forms.Button
        Me.TabDopInformation = New System.Windows.Forms.TabPage
        Me.gbLoad = New System.Windows.Forms.GroupBox
        Me.tbCOMMON_GUID = New System.Windows.Forms.TextBox
        Me.txtCOMMON_GUID = New System.Windows.Forms.Label
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox
        Me.txtU_ISB_ID = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.tbD_LOAD = New System.Windows.Forms.TextBox
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox
        Me.tbPRIM_PREDMET = New System.Windows.Forms.TextBox
        Me.gbPRIM = New System.Windows.Forms.GroupBox
        Me.tbPRIM = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbPRIM_FIO_OTV = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.TabPS = New System.Windows.Forms.TabPage
        Me.tbN_PS = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.gridPS_DOG_ID = New System.Windows.Forms.DataGrid
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.gridPS_DOG_NPP = New System.Windows.Forms.DataGrid
        Me.TabOPLATA = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.RadiobtnOplataNotPS = New System.Windows.Forms.RadioButton
        Me.RadiobtnOplataPS = New System.Windows.Forms.RadioButton
        Me.RadiobtnOplataAll = New System.Windows.Forms.RadioButton
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.RadiobtnOPLATA_for_DOG_ID = New System.Windows.Forms.RadioButton
        Me.RadiobtnOPLATA_for_DOG_NPP = New System.Windows.Forms.RadioButton
        Me.gbOPLATA = New System.Windows.Forms.GroupBox
        Me.LbCountOPLATA = New System.Windows.Forms.Label
        Me.gridOPLATA = New System.Windows.Forms.DataGrid
        Me.CntMnuOplata = New System.Windows.Forms.ContextMenu
        Me.MnuAddOplata = New System.Windows.Forms.MenuItem
        Me.MnuEditOplata = New System.Windows.Forms.MenuItem
        Me.MnuDelOplata = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MnuP = New System.Windows.Forms.MenuItem
        Me.MnuP_SPR_VAL_OPR = New System.Windows.Forms.MenuItem
        Me.MnuP_New_SPR_VAL_OPR = New System.Windows.Forms.MenuItem
        Me.MnuP_EXIST_SPR_VAL_OPR = New System.Windows.Forms.MenuItem
        Me.MnuP_SPR_RUB = New System.Windows.Forms.MenuItem
        Me.MnuP_NEW_SPR_RUB = New System.Windows.Forms.MenuItem
        Me.MnuP_EXIST_SPR_RUB = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MnuR = New System.Windows.Forms.MenuItem
        Me.MnuROplata_SPR_CONFIRM = New System.Windows.Forms.MenuItem
        Me.MnuROplata_Oplata = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MnuFiltr = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_All = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_CurPS = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_PoPS = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_BezPS = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_RaspredPD = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_RaspredVozv = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MnuFiltr_Enh = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MnuFindLOplata = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MnuColorOplata = New System.Windows.Forms.MenuItem
        Me.MnuShowLegOplata = New System.Windows.Forms.MenuItem
        Me.MnuColorOffOplata = New System.Windows.Forms.MenuItem
        Me.MnuTunGridOplata = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_UserOplata = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_DefaultOplata = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MnuTunGrid_ModOplata = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MnuItogi = New System.Windows.Forms.MenuItem
        Me.tabOPLATA_DOGOVOR = New System.Windows.Forms.TabPage
        Me.btnEditOplata = New System.Windows.Forms.Button
        Me.btnRemoveOplata = New System.Windows.Forms.Button
        Me.btnAddOplata = New System.Windows.Forms.Button
        Me.gridOPLATA_DOGOVOR = New BCCAS.Data.GridView
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_DOG_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.TYPE_99010 = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn
        Me.KOR = New BCCAS.Data.GridViewImageColumn
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPL_KODS = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn
        Me.REGNB = New BCCAS.Data.GridViewTextBoxColumn
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbOD_ForDOG_ID = New System.Windows.Forms.RadioButton
        Me.rbOD_ForDOG_NPP = New System.Windows.Forms.RadioButton
        Me.TabITOGO = New System.Windows.Forms.TabPage
        Me.LbForFocus = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFindInPart1 = New System.Windows.Forms.Button
        Me.btnAddInPartner = New System.Windows.Forms.Button
        Me.cmbListInPartner = New System.Windows.Forms.ComboBox
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnAddKodContract = New System.Windows.Forms.Button
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label14 = New System.Windows.Forms.Label
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.chkPRIZ_PROLONG = New System.Windows.Forms.CheckBox
        Me.TabPS_Contract.SuspendLayout()
        Me.TabContractRekvizit.SuspendLayout()
        Me.TabIn_PartnerRekvizit.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.gbOtherPartners.SuspendLayout()
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDopInformation.SuspendLayout()
        Me.gbLoad.SuspendLayout()
        Me.gbPRIM.SuspendLayout()
        Me.TabPS.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridPS_DOG_ID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.gridPS_DOG_NPP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOPLATA.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.gbOPLATA.SuspendLayout()
        CType(Me.gridOPLATA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOPLATA_DOGOVOR.SuspendLayout()
        CType(Me.gridOPLATA_DOGOVOR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.TabITOGO.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPS_Contract
        '
        Me.TabPS_Contract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabPS_Contract.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabPS_Contract.Controls.Add(Me.TabPageNull)
        Me.TabPS_Contract.Controls.Add(Me.TabContractRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabIn_PartnerRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabDopInformation)
        Me.TabPS_Contract.Controls.Add(Me.TabPS)
        Me.TabPS_Contract.Controls.Add(Me.TabOPLATA)
        Me.TabPS_Contract.Controls.Add(Me.tabOPLATA_DOGOVOR)
        Me.TabPS_Contract.Controls.Add(Me.TabITOGO)
        Me.TabPS_Contract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_Contract.HotTrack = True
        Me.TabPS_Contract.ItemSize = New System.Drawing.Size(400, 18)
        Me.TabPS_Contract.Location = New System.Drawing.Point(8, 153)
        Me.TabPS_Contract.Multiline = True
        Me.TabPS_Contract.Name = "TabPS_Contract"
        Me.TabPS_Contract.SelectedIndex = 0
        Me.TabPS_Contract.Size = New System.Drawing.Size(718, 391)
        Me.TabPS_Contract.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabPS_Contract.TabIndex = 7
        Me.TabPS_Contract.TabStop = False
        '
        'TabPageNull
        '
        Me.TabPageNull.Location = New System.Drawing.Point(4, 64)
        Me.TabPageNull.Name = "TabPageNull"
        Me.TabPageNull.Size = New System.Drawing.Size(710, 323)
        Me.TabPageNull.TabIndex = 8
        Me.TabPageNull.Text = "TabPageNull"
        '
        'TabContractRekvizit
        '
        Me.TabContractRekvizit.AutoScroll = True
        Me.TabContractRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabContractRekvizit.Controls.Add(Me.btnSelectVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.tbDATE_KONTR_SROK)
        Me.TabContractRekvizit.Controls.Add(Me.Label57)
        Me.TabContractRekvizit.Controls.Add(Me.cmbKONTR_SROK)
        Me.TabContractRekvizit.Controls.Add(Me.Label9)
        Me.TabContractRekvizit.Controls.Add(Me.chkCHECK_321P)
        Me.TabContractRekvizit.Controls.Add(Me.Label2)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_BEGIN)
        Me.TabContractRekvizit.Controls.Add(Me.Label1)
        Me.TabContractRekvizit.Controls.Add(Me.Label52)
        Me.TabContractRekvizit.Controls.Add(Me.cmbVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.chkF1_R3_G10)
        Me.TabContractRekvizit.Controls.Add(Me.chkF1_R3_G9)
        Me.TabContractRekvizit.Controls.Add(Me.Label19)
        Me.TabContractRekvizit.Controls.Add(Me.tbF1_R3_G8)
        Me.TabContractRekvizit.Controls.Add(Me.Label41)
        Me.TabContractRekvizit.Controls.Add(Me.Label44)
        Me.TabContractRekvizit.Controls.Add(Me.tbR3_G7)
        Me.TabContractRekvizit.Controls.Add(Me.Label42)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_END)
        Me.TabContractRekvizit.Controls.Add(Me.Label40)
        Me.TabContractRekvizit.Controls.Add(Me.tbSUMK)
        Me.TabContractRekvizit.Controls.Add(Me.Label39)
        Me.TabContractRekvizit.Controls.Add(Me.cmbKVALK)
        Me.TabContractRekvizit.Controls.Add(Me.Label38)
        Me.TabContractRekvizit.Controls.Add(Me.tbNameValw)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_DOPSOGL)
        Me.TabContractRekvizit.Controls.Add(Me.Label36)
        Me.TabContractRekvizit.Controls.Add(Me.tbN_DOPSOGL)
        Me.TabContractRekvizit.Controls.Add(Me.Label35)
        Me.TabContractRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabContractRekvizit.Location = New System.Drawing.Point(4, 64)
        Me.TabContractRekvizit.Name = "TabContractRekvizit"
        Me.TabContractRekvizit.Size = New System.Drawing.Size(710, 323)
        Me.TabContractRekvizit.TabIndex = 2
        Me.TabContractRekvizit.Text = "1. Общие сведения о контракте"
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelectVID_USLUG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(660, 229)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 129
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'tbDATE_KONTR_SROK
        '
        Me.tbDATE_KONTR_SROK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_KONTR_SROK.Location = New System.Drawing.Point(557, 267)
        Me.tbDATE_KONTR_SROK.MaxLength = 10
        Me.tbDATE_KONTR_SROK.Name = "tbDATE_KONTR_SROK"
        Me.tbDATE_KONTR_SROK.Size = New System.Drawing.Size(128, 20)
        Me.tbDATE_KONTR_SROK.TabIndex = 19
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(403, 267)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(148, 20)
        Me.Label57.TabIndex = 87
        Me.Label57.Text = "Контрольная дата"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKONTR_SROK
        '
        Me.cmbKONTR_SROK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKONTR_SROK.Location = New System.Drawing.Point(250, 267)
        Me.cmbKONTR_SROK.MaxLength = 4
        Me.cmbKONTR_SROK.Name = "cmbKONTR_SROK"
        Me.cmbKONTR_SROK.Size = New System.Drawing.Size(147, 21)
        Me.cmbKONTR_SROK.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 267)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(236, 20)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Контрактный срок"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCHECK_321P
        '
        Me.chkCHECK_321P.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkCHECK_321P.Location = New System.Drawing.Point(672, 294)
        Me.chkCHECK_321P.Name = "chkCHECK_321P"
        Me.chkCHECK_321P.Size = New System.Drawing.Size(16, 20)
        Me.chkCHECK_321P.TabIndex = 20
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Location = New System.Drawing.Point(8, 293)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(658, 20)
        Me.Label2.TabIndex = 72
        Me.Label2.Text = "Контракт находится под особым контролем"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_BEGIN
        '
        Me.tbD_BEGIN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_BEGIN.Location = New System.Drawing.Point(403, 80)
        Me.tbD_BEGIN.MaxLength = 10
        Me.tbD_BEGIN.Name = "tbD_BEGIN"
        Me.tbD_BEGIN.Size = New System.Drawing.Size(148, 20)
        Me.tbD_BEGIN.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(8, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(389, 20)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "Дата вступления в силу"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 230)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(448, 32)
        Me.Label52.TabIndex = 69
        Me.Label52.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости, операций неторгового характера "
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(464, 230)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(190, 21)
        Me.cmbVID_USLUG.TabIndex = 17
        '
        'chkF1_R3_G10
        '
        Me.chkF1_R3_G10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF1_R3_G10.Location = New System.Drawing.Point(672, 204)
        Me.chkF1_R3_G10.Name = "chkF1_R3_G10"
        Me.chkF1_R3_G10.Size = New System.Drawing.Size(13, 24)
        Me.chkF1_R3_G10.TabIndex = 16
        '
        'chkF1_R3_G9
        '
        Me.chkF1_R3_G9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF1_R3_G9.Location = New System.Drawing.Point(672, 179)
        Me.chkF1_R3_G9.Name = "chkF1_R3_G9"
        Me.chkF1_R3_G9.Size = New System.Drawing.Size(13, 24)
        Me.chkF1_R3_G9.TabIndex = 15
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(8, 155)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(658, 20)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Валютная оговорка"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF1_R3_G8
        '
        Me.tbF1_R3_G8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF1_R3_G8.Location = New System.Drawing.Point(672, 154)
        Me.tbF1_R3_G8.Name = "tbF1_R3_G8"
        Me.tbF1_R3_G8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbF1_R3_G8.Size = New System.Drawing.Size(13, 24)
        Me.tbF1_R3_G8.TabIndex = 14
        '
        'Label41
        '
        Me.Label41.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(8, 205)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(658, 20)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "Проведение строительных работ и подрядных работ за пределами РФ"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Location = New System.Drawing.Point(8, 180)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(658, 20)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Ввоз \ вывоз товаров 16,17,19 разделов Товарной номенклатуры ВЭД"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbR3_G7
        '
        Me.tbR3_G7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbR3_G7.Location = New System.Drawing.Point(403, 130)
        Me.tbR3_G7.Name = "tbR3_G7"
        Me.tbR3_G7.Size = New System.Drawing.Size(282, 20)
        Me.tbR3_G7.TabIndex = 13
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Location = New System.Drawing.Point(8, 130)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(389, 20)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "Зачисление на счета за рубежом "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(403, 105)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(148, 20)
        Me.tbD_END.TabIndex = 12
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(8, 105)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(389, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Дата завершения исполнения обязательств по контракту"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(171, 55)
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(226, 20)
        Me.tbSUMK.TabIndex = 10
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(8, 55)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(155, 20)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Сумма"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKVALK
        '
        Me.cmbKVALK.Location = New System.Drawing.Point(171, 29)
        Me.cmbKVALK.MaxLength = 3
        Me.cmbKVALK.Name = "cmbKVALK"
        Me.cmbKVALK.Size = New System.Drawing.Size(73, 21)
        Me.cmbKVALK.Sorted = True
        Me.cmbKVALK.TabIndex = 9
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 29)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(155, 21)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Валюта контракта"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(250, 30)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(435, 20)
        Me.tbNameValw.TabIndex = 9
        Me.tbNameValw.TabStop = False
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(556, 4)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(129, 20)
        Me.tbD_DOPSOGL.TabIndex = 8
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Location = New System.Drawing.Point(403, 4)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(145, 20)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Дата доп. соглашения"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(171, 4)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(226, 20)
        Me.tbN_DOPSOGL.TabIndex = 7
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Location = New System.Drawing.Point(8, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(155, 20)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "Номер доп. соглашения"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabIn_PartnerRekvizit
        '
        Me.TabIn_PartnerRekvizit.AutoScroll = True
        Me.TabIn_PartnerRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GroupBox6)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.gbOtherPartners)
        Me.TabIn_PartnerRekvizit.Location = New System.Drawing.Point(4, 64)
        Me.TabIn_PartnerRekvizit.Name = "TabIn_PartnerRekvizit"
        Me.TabIn_PartnerRekvizit.Size = New System.Drawing.Size(710, 323)
        Me.TabIn_PartnerRekvizit.TabIndex = 1
        Me.TabIn_PartnerRekvizit.Text = "2. Список контрагентов"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnAddIN_PART_BANK)
        Me.GroupBox6.Controls.Add(Me.tbTypeInPart1)
        Me.GroupBox6.Controls.Add(Me.tbBankKodCountry)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Controls.Add(Me.BankCountry)
        Me.GroupBox6.Controls.Add(Me.tbINN)
        Me.GroupBox6.Controls.Add(Me.btnFindInPartBank)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.tbCountryName)
        Me.GroupBox6.Controls.Add(Me.cmbIN_PART_BANKS)
        Me.GroupBox6.Controls.Add(Me.tbCountryKod)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.tbNameInPart1)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(692, 169)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Основной (первый) контрагент"
        '
        'btnAddIN_PART_BANK
        '
        Me.btnAddIN_PART_BANK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddIN_PART_BANK.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddIN_PART_BANK.Location = New System.Drawing.Point(659, 116)
        Me.btnAddIN_PART_BANK.Name = "btnAddIN_PART_BANK"
        Me.btnAddIN_PART_BANK.Size = New System.Drawing.Size(26, 23)
        Me.btnAddIN_PART_BANK.TabIndex = 115
        Me.btnAddIN_PART_BANK.TabStop = False
        '
        'tbTypeInPart1
        '
        Me.tbTypeInPart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTypeInPart1.Location = New System.Drawing.Point(150, 92)
        Me.tbTypeInPart1.Name = "tbTypeInPart1"
        Me.tbTypeInPart1.ReadOnly = True
        Me.tbTypeInPart1.Size = New System.Drawing.Size(534, 20)
        Me.tbTypeInPart1.TabIndex = 53
        Me.tbTypeInPart1.TabStop = False
        '
        'tbBankKodCountry
        '
        Me.tbBankKodCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbBankKodCountry.Location = New System.Drawing.Point(150, 143)
        Me.tbBankKodCountry.MaxLength = 0
        Me.tbBankKodCountry.Name = "tbBankKodCountry"
        Me.tbBankKodCountry.ReadOnly = True
        Me.tbBankKodCountry.Size = New System.Drawing.Size(98, 20)
        Me.tbBankKodCountry.TabIndex = 114
        Me.tbBankKodCountry.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 92)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(136, 20)
        Me.Label25.TabIndex = 52
        Me.Label25.Text = "Тип"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BankCountry
        '
        Me.BankCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BankCountry.Location = New System.Drawing.Point(254, 143)
        Me.BankCountry.MaxLength = 0
        Me.BankCountry.Name = "BankCountry"
        Me.BankCountry.ReadOnly = True
        Me.BankCountry.Size = New System.Drawing.Size(430, 20)
        Me.BankCountry.TabIndex = 105
        Me.BankCountry.TabStop = False
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbINN.Location = New System.Drawing.Point(150, 66)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.ReadOnly = True
        Me.tbINN.Size = New System.Drawing.Size(534, 20)
        Me.tbINN.TabIndex = 31
        Me.tbINN.TabStop = False
        '
        'btnFindInPartBank
        '
        Me.btnFindInPartBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindInPartBank.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindInPartBank.Location = New System.Drawing.Point(628, 116)
        Me.btnFindInPartBank.Name = "btnFindInPartBank"
        Me.btnFindInPartBank.Size = New System.Drawing.Size(26, 23)
        Me.btnFindInPartBank.TabIndex = 9
        Me.btnFindInPartBank.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 20)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "ИНН"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(136, 21)
        Me.Label7.TabIndex = 104
        Me.Label7.Text = "Наименование банка"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 143)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(136, 20)
        Me.Label56.TabIndex = 102
        Me.Label56.Text = "Код страны банка"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCountryName
        '
        Me.tbCountryName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCountryName.Location = New System.Drawing.Point(254, 42)
        Me.tbCountryName.Name = "tbCountryName"
        Me.tbCountryName.ReadOnly = True
        Me.tbCountryName.Size = New System.Drawing.Size(430, 20)
        Me.tbCountryName.TabIndex = 29
        Me.tbCountryName.TabStop = False
        '
        'cmbIN_PART_BANKS
        '
        Me.cmbIN_PART_BANKS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIN_PART_BANKS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIN_PART_BANKS.ItemHeight = 13
        Me.cmbIN_PART_BANKS.Location = New System.Drawing.Point(150, 117)
        Me.cmbIN_PART_BANKS.Name = "cmbIN_PART_BANKS"
        Me.cmbIN_PART_BANKS.Size = New System.Drawing.Size(472, 21)
        Me.cmbIN_PART_BANKS.TabIndex = 8
        '
        'tbCountryKod
        '
        Me.tbCountryKod.Location = New System.Drawing.Point(150, 42)
        Me.tbCountryKod.Name = "tbCountryKod"
        Me.tbCountryKod.ReadOnly = True
        Me.tbCountryKod.Size = New System.Drawing.Size(98, 20)
        Me.tbCountryKod.TabIndex = 28
        Me.tbCountryKod.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 20)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "Код страны"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameInPart1
        '
        Me.tbNameInPart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameInPart1.Location = New System.Drawing.Point(150, 17)
        Me.tbNameInPart1.Name = "tbNameInPart1"
        Me.tbNameInPart1.ReadOnly = True
        Me.tbNameInPart1.Size = New System.Drawing.Size(534, 20)
        Me.tbNameInPart1.TabIndex = 26
        Me.tbNameInPart1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 20)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Наименование "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbOtherPartners
        '
        Me.gbOtherPartners.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gbOtherPartners.Controls.Add(Me.btnDelPartner)
        Me.gbOtherPartners.Controls.Add(Me.gridPartners)
        Me.gbOtherPartners.Controls.Add(Me.btnDownPartner)
        Me.gbOtherPartners.Controls.Add(Me.btnUpPartner)
        Me.gbOtherPartners.Controls.Add(Me.btnAddPartner)
        Me.gbOtherPartners.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbOtherPartners.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOtherPartners.Location = New System.Drawing.Point(8, 175)
        Me.gbOtherPartners.Name = "gbOtherPartners"
        Me.gbOtherPartners.Size = New System.Drawing.Size(692, 144)
        Me.gbOtherPartners.TabIndex = 10
        Me.gbOtherPartners.TabStop = False
        Me.gbOtherPartners.Text = "Прочие контрагенты"
        '
        'btnDelPartner
        '
        Me.btnDelPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelPartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelPartner.ForeColor = System.Drawing.Color.Black
        Me.btnDelPartner.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelPartner.Location = New System.Drawing.Point(652, 42)
        Me.btnDelPartner.Name = "btnDelPartner"
        Me.btnDelPartner.Size = New System.Drawing.Size(32, 23)
        Me.btnDelPartner.TabIndex = 50
        Me.btnDelPartner.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDelPartner, "Удалить")
        '
        'gridPartners
        '
        Me.gridPartners.AllowUserToAddRows = False
        Me.gridPartners.AllowUserToDeleteRows = False
        Me.gridPartners.AllowUserToOrderColumns = True
        Me.gridPartners.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        Me.gridPartners.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPartners.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPartners.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPartners.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPartners.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridPartners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPartners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DOG_IN_PART_ID, Me.PARTNER_ID, Me.NAMEP, Me.KODS, Me.NAMES, Me.INN, Me.NAME_TYPE, Me.PRIZ_AFFILIATED})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPartners.DefaultCellStyle = DataGridViewCellStyle4
        Me.gridPartners.Legend = Nothing
        Me.gridPartners.Location = New System.Drawing.Point(6, 16)
        Me.gridPartners.Name = "gridPartners"
        Me.gridPartners.ReadOnly = True
        Me.gridPartners.ResetSettinsOnVersion = "21.1"
        Me.gridPartners.RowHeadersVisible = False
        Me.gridPartners.RowHeadersWidth = 25
        Me.gridPartners.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPartners.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridPartners.RowTemplate.Height = 19
        Me.gridPartners.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPartners.Size = New System.Drawing.Size(639, 122)
        Me.gridPartners.TabIndex = 1
        '
        'DOG_IN_PART_ID
        '
        Me.DOG_IN_PART_ID.AllowUserToSee = False
        Me.DOG_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOG_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_IN_PART_ID.DataPropertyName = "DOG_IN_PART_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOG_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.DOG_IN_PART_ID.HeaderText = "DOG_IN_PART_ID"
        Me.DOG_IN_PART_ID.Name = "DOG_IN_PART_ID"
        Me.DOG_IN_PART_ID.ReadOnly = True
        Me.DOG_IN_PART_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DOG_IN_PART_ID.Visible = False
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PARTNER_ID.Visible = False
        '
        'NAMEP
        '
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAMEP.FillWeight = 170.0!
        Me.NAMEP.HeaderText = "Наименование"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle9
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KODS.Width = 49
        '
        'NAMES
        '
        Me.NAMES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMES.DataPropertyName = "NAMES"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAMES.FillWeight = 130.0!
        Me.NAMES.HeaderText = "Наименование страны"
        Me.NAMES.Name = "NAMES"
        Me.NAMES.ReadOnly = True
        Me.NAMES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'INN
        '
        Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.DefaultCellStyle = DataGridViewCellStyle11
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.INN.Width = 86
        '
        'NAME_TYPE
        '
        Me.NAME_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NAME_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_TYPE.DataPropertyName = "NAME_TYPE"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_TYPE.DefaultCellStyle = DataGridViewCellStyle12
        Me.NAME_TYPE.HeaderText = "Тип"
        Me.NAME_TYPE.Name = "NAME_TYPE"
        Me.NAME_TYPE.ReadOnly = True
        Me.NAME_TYPE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NAME_TYPE.Width = 201
        '
        'PRIZ_AFFILIATED
        '
        Me.PRIZ_AFFILIATED.AllowUserToSee = False
        Me.PRIZ_AFFILIATED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_AFFILIATED.DataPropertyName = "PRIZ_AFFILIATED"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.DefaultCellStyle = DataGridViewCellStyle13
        Me.PRIZ_AFFILIATED.HeaderText = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.Name = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.ReadOnly = True
        Me.PRIZ_AFFILIATED.Visible = False
        '
        'btnDownPartner
        '
        Me.btnDownPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownPartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownPartner.ForeColor = System.Drawing.Color.Black
        Me.btnDownPartner.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownPartner.Location = New System.Drawing.Point(652, 108)
        Me.btnDownPartner.Name = "btnDownPartner"
        Me.btnDownPartner.Size = New System.Drawing.Size(32, 23)
        Me.btnDownPartner.TabIndex = 52
        Me.btnDownPartner.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnDownPartner, "Опустить")
        '
        'btnUpPartner
        '
        Me.btnUpPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpPartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpPartner.ForeColor = System.Drawing.Color.Black
        Me.btnUpPartner.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpPartner.Location = New System.Drawing.Point(652, 81)
        Me.btnUpPartner.Name = "btnUpPartner"
        Me.btnUpPartner.Size = New System.Drawing.Size(32, 23)
        Me.btnUpPartner.TabIndex = 51
        Me.btnUpPartner.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnUpPartner, "Поднять")
        '
        'btnAddPartner
        '
        Me.btnAddPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPartner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPartner.ForeColor = System.Drawing.Color.Black
        Me.btnAddPartner.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPartner.Location = New System.Drawing.Point(652, 16)
        Me.btnAddPartner.Name = "btnAddPartner"
        Me.btnAddPartner.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPartner.TabIndex = 49
        Me.btnAddPartner.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddPartner, "Добавить")
        '
        'TabDopInformation
        '
        Me.TabDopInformation.AutoScroll = True
        Me.TabDopInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInformation.Controls.Add(Me.gbLoad)
        Me.TabDopInformation.Controls.Add(Me.tbPRIM_PREDMET)
        Me.TabDopInformation.Controls.Add(Me.gbPRIM)
        Me.TabDopInformation.Controls.Add(Me.Label23)
        Me.TabDopInformation.Controls.Add(Me.tbPRIM_FIO_OTV)
        Me.TabDopInformation.Controls.Add(Me.Label22)
        Me.TabDopInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabDopInformation.Location = New System.Drawing.Point(4, 64)
        Me.TabDopInformation.Name = "TabDopInformation"
        Me.TabDopInformation.Size = New System.Drawing.Size(710, 323)
        Me.TabDopInformation.TabIndex = 4
        Me.TabDopInformation.Text = "3. Дополнительная информация"
        '
        'gbLoad
        '
        Me.gbLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbLoad.Controls.Add(Me.tbCOMMON_GUID)
        Me.gbLoad.Controls.Add(Me.txtCOMMON_GUID)
        Me.gbLoad.Controls.Add(Me.tbU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.txtU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.Label62)
        Me.gbLoad.Controls.Add(Me.Label63)
        Me.gbLoad.Controls.Add(Me.tbD_LOAD)
        Me.gbLoad.Controls.Add(Me.tbD_AUTHORISE)
        Me.gbLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbLoad.Location = New System.Drawing.Point(8, 61)
        Me.gbLoad.Name = "gbLoad"
        Me.gbLoad.Size = New System.Drawing.Size(688, 117)
        Me.gbLoad.TabIndex = 28
        Me.gbLoad.TabStop = False
        Me.gbLoad.Text = "Загрузка информации из другой информационной системы"
        '
        'tbCOMMON_GUID
        '
        Me.tbCOMMON_GUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbCOMMON_GUID.Location = New System.Drawing.Point(276, 66)
        Me.tbCOMMON_GUID.MaxLength = 40
        Me.tbCOMMON_GUID.Name = "tbCOMMON_GUID"
        Me.tbCOMMON_GUID.Size = New System.Drawing.Size(404, 20)
        Me.tbCOMMON_GUID.TabIndex = 20
        Me.TTKodUsl.SetToolTip(Me.tbCOMMON_GUID, "Идентифицирует все записи о контракте (первоначальные сведения и все доп. соглаше" & _
                "ния)")
        '
        'txtCOMMON_GUID
        '
        Me.txtCOMMON_GUID.BackColor = System.Drawing.Color.Silver
        Me.txtCOMMON_GUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtCOMMON_GUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCOMMON_GUID.Location = New System.Drawing.Point(8, 66)
        Me.txtCOMMON_GUID.Name = "txtCOMMON_GUID"
        Me.txtCOMMON_GUID.Size = New System.Drawing.Size(262, 20)
        Me.txtCOMMON_GUID.TabIndex = 89
        Me.txtCOMMON_GUID.Text = "Общий идентификатор группы контрактов"
        Me.txtCOMMON_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKodUsl.SetToolTip(Me.txtCOMMON_GUID, "Идентифицирует все записи о контракте (первоначальные сведения и все доп. соглаше" & _
                "ния)")
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(276, 90)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(404, 20)
        Me.tbU_ISB_ID.TabIndex = 29
        Me.TTKodUsl.SetToolTip(Me.tbU_ISB_ID, "Идентифицирует конкретную запись о контракте (первоначальные сведения или доп. со" & _
                "глашение)")
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(8, 90)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(262, 20)
        Me.txtU_ISB_ID.TabIndex = 85
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор контракта"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKodUsl.SetToolTip(Me.txtU_ISB_ID, "Идентифицирует конкретную запись о контракте (первоначальные сведения или доп. со" & _
                "глашение)")
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(8, 42)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(262, 20)
        Me.Label62.TabIndex = 76
        Me.Label62.Text = "Дата и время авторизации"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(8, 18)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(262, 20)
        Me.Label63.TabIndex = 75
        Me.Label63.Text = "Дата и время загрузки"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(276, 18)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(136, 20)
        Me.tbD_LOAD.TabIndex = 6
        Me.tbD_LOAD.TabStop = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(276, 42)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(136, 20)
        Me.tbD_AUTHORISE.TabIndex = 7
        Me.tbD_AUTHORISE.TabStop = False
        '
        'tbPRIM_PREDMET
        '
        Me.tbPRIM_PREDMET.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_PREDMET.Location = New System.Drawing.Point(152, 32)
        Me.tbPRIM_PREDMET.MaxLength = 200
        Me.tbPRIM_PREDMET.Name = "tbPRIM_PREDMET"
        Me.tbPRIM_PREDMET.Size = New System.Drawing.Size(544, 20)
        Me.tbPRIM_PREDMET.TabIndex = 27
        '
        'gbPRIM
        '
        Me.gbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPRIM.Controls.Add(Me.tbPRIM)
        Me.gbPRIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbPRIM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbPRIM.Location = New System.Drawing.Point(8, 184)
        Me.gbPRIM.Name = "gbPRIM"
        Me.gbPRIM.Size = New System.Drawing.Size(688, 146)
        Me.gbPRIM.TabIndex = 30
        Me.gbPRIM.TabStop = False
        Me.gbPRIM.Text = "Особые отметки ( примечания )"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 22)
        Me.tbPRIM.MaxLength = 2000
        Me.tbPRIM.Multiline = True
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbPRIM.Size = New System.Drawing.Size(672, 116)
        Me.tbPRIM.TabIndex = 31
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(8, 32)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(136, 20)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Предмет контракта"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_FIO_OTV
        '
        Me.tbPRIM_FIO_OTV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_FIO_OTV.Location = New System.Drawing.Point(152, 8)
        Me.tbPRIM_FIO_OTV.MaxLength = 100
        Me.tbPRIM_FIO_OTV.Name = "tbPRIM_FIO_OTV"
        Me.tbPRIM_FIO_OTV.Size = New System.Drawing.Size(544, 20)
        Me.tbPRIM_FIO_OTV.TabIndex = 26
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(8, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(136, 20)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Ответственные лица"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPS
        '
        Me.TabPS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPS.Controls.Add(Me.tbN_PS)
        Me.TabPS.Controls.Add(Me.Label13)
        Me.TabPS.Controls.Add(Me.GroupBox4)
        Me.TabPS.Controls.Add(Me.GroupBox3)
        Me.TabPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS.Location = New System.Drawing.Point(4, 64)
        Me.TabPS.Name = "TabPS"
        Me.TabPS.Size = New System.Drawing.Size(710, 323)
        Me.TabPS.TabIndex = 9
        Me.TabPS.Text = "4. Постановка на учёт"
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Location = New System.Drawing.Point(210, 8)
        Me.tbN_PS.MaxLength = 20
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.ReadOnly = True
        Me.tbN_PS.Size = New System.Drawing.Size(486, 20)
        Me.tbN_PS.TabIndex = 77
        Me.tbN_PS.TabStop = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(196, 20)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "Номер последнего УК"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.gridPS_DOG_ID)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 184)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(688, 155)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Список УК по всем условиям контракта"
        '
        'gridPS_DOG_ID
        '
        Me.gridPS_DOG_ID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPS_DOG_ID.CaptionVisible = False
        Me.gridPS_DOG_ID.DataMember = ""
        Me.gridPS_DOG_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridPS_DOG_ID.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridPS_DOG_ID.Location = New System.Drawing.Point(8, 19)
        Me.gridPS_DOG_ID.Name = "gridPS_DOG_ID"
        Me.gridPS_DOG_ID.ReadOnly = True
        Me.gridPS_DOG_ID.Size = New System.Drawing.Size(672, 130)
        Me.gridPS_DOG_ID.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.gridPS_DOG_NPP)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(688, 146)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Список УК по текущему условию контракта"
        '
        'gridPS_DOG_NPP
        '
        Me.gridPS_DOG_NPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPS_DOG_NPP.CaptionVisible = False
        Me.gridPS_DOG_NPP.DataMember = ""
        Me.gridPS_DOG_NPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridPS_DOG_NPP.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridPS_DOG_NPP.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridPS_DOG_NPP.Location = New System.Drawing.Point(8, 18)
        Me.gridPS_DOG_NPP.Name = "gridPS_DOG_NPP"
        Me.gridPS_DOG_NPP.ReadOnly = True
        Me.gridPS_DOG_NPP.Size = New System.Drawing.Size(672, 122)
        Me.gridPS_DOG_NPP.TabIndex = 9
        '
        'TabOPLATA
        '
        Me.TabOPLATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOPLATA.Controls.Add(Me.GroupBox10)
        Me.TabOPLATA.Controls.Add(Me.GroupBox9)
        Me.TabOPLATA.Controls.Add(Me.gbOPLATA)
        Me.TabOPLATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabOPLATA.Location = New System.Drawing.Point(4, 64)
        Me.TabOPLATA.Name = "TabOPLATA"
        Me.TabOPLATA.Size = New System.Drawing.Size(710, 323)
        Me.TabOPLATA.TabIndex = 10
        Me.TabOPLATA.Text = "5. Платежи по контракту"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.RadiobtnOplataNotPS)
        Me.GroupBox10.Controls.Add(Me.RadiobtnOplataPS)
        Me.GroupBox10.Controls.Add(Me.RadiobtnOplataAll)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(688, 40)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        '
        'RadiobtnOplataNotPS
        '
        Me.RadiobtnOplataNotPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOplataNotPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOplataNotPS.Location = New System.Drawing.Point(360, 13)
        Me.RadiobtnOplataNotPS.Name = "RadiobtnOplataNotPS"
        Me.RadiobtnOplataNotPS.Size = New System.Drawing.Size(320, 20)
        Me.RadiobtnOplataNotPS.TabIndex = 6
        Me.RadiobtnOplataNotPS.Text = "Платежи по контракту"
        '
        'RadiobtnOplataPS
        '
        Me.RadiobtnOplataPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOplataPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOplataPS.Location = New System.Drawing.Point(160, 13)
        Me.RadiobtnOplataPS.Name = "RadiobtnOplataPS"
        Me.RadiobtnOplataPS.Size = New System.Drawing.Size(184, 20)
        Me.RadiobtnOplataPS.TabIndex = 5
        Me.RadiobtnOplataPS.Text = "Платежи по УК"
        '
        'RadiobtnOplataAll
        '
        Me.RadiobtnOplataAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOplataAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOplataAll.Location = New System.Drawing.Point(8, 13)
        Me.RadiobtnOplataAll.Name = "RadiobtnOplataAll"
        Me.RadiobtnOplataAll.Size = New System.Drawing.Size(112, 20)
        Me.RadiobtnOplataAll.TabIndex = 4
        Me.RadiobtnOplataAll.Text = " Все платежи"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.RadiobtnOPLATA_for_DOG_ID)
        Me.GroupBox9.Controls.Add(Me.RadiobtnOPLATA_for_DOG_NPP)
        Me.GroupBox9.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(688, 40)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        '
        'RadiobtnOPLATA_for_DOG_ID
        '
        Me.RadiobtnOPLATA_for_DOG_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOPLATA_for_DOG_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOPLATA_for_DOG_ID.Location = New System.Drawing.Point(8, 13)
        Me.RadiobtnOPLATA_for_DOG_ID.Name = "RadiobtnOPLATA_for_DOG_ID"
        Me.RadiobtnOPLATA_for_DOG_ID.Size = New System.Drawing.Size(248, 20)
        Me.RadiobtnOPLATA_for_DOG_ID.TabIndex = 1
        Me.RadiobtnOPLATA_for_DOG_ID.Text = "Платежи по всем условиям контракта"
        '
        'RadiobtnOPLATA_for_DOG_NPP
        '
        Me.RadiobtnOPLATA_for_DOG_NPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadiobtnOPLATA_for_DOG_NPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadiobtnOPLATA_for_DOG_NPP.Location = New System.Drawing.Point(360, 13)
        Me.RadiobtnOPLATA_for_DOG_NPP.Name = "RadiobtnOPLATA_for_DOG_NPP"
        Me.RadiobtnOPLATA_for_DOG_NPP.Size = New System.Drawing.Size(320, 20)
        Me.RadiobtnOPLATA_for_DOG_NPP.TabIndex = 2
        Me.RadiobtnOPLATA_for_DOG_NPP.Text = "Платежи по контракту (доп. соглашению)"
        '
        'gbOPLATA
        '
        Me.gbOPLATA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOPLATA.Controls.Add(Me.LbCountOPLATA)
        Me.gbOPLATA.Controls.Add(Me.gridOPLATA)
        Me.gbOPLATA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbOPLATA.Location = New System.Drawing.Point(8, 90)
        Me.gbOPLATA.Name = "gbOPLATA"
        Me.gbOPLATA.Size = New System.Drawing.Size(688, 249)
        Me.gbOPLATA.TabIndex = 84
        Me.gbOPLATA.TabStop = False
        '
        'LbCountOPLATA
        '
        Me.LbCountOPLATA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbCountOPLATA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCountOPLATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCountOPLATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCountOPLATA.Location = New System.Drawing.Point(8, 225)
        Me.LbCountOPLATA.Name = "LbCountOPLATA"
        Me.LbCountOPLATA.Size = New System.Drawing.Size(672, 16)
        Me.LbCountOPLATA.TabIndex = 30
        '
        'gridOPLATA
        '
        Me.gridOPLATA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOPLATA.CaptionVisible = False
        Me.gridOPLATA.ContextMenu = Me.CntMnuOplata
        Me.gridOPLATA.DataMember = ""
        Me.gridOPLATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridOPLATA.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridOPLATA.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridOPLATA.Location = New System.Drawing.Point(8, 17)
        Me.gridOPLATA.Name = "gridOPLATA"
        Me.gridOPLATA.ReadOnly = True
        Me.gridOPLATA.Size = New System.Drawing.Size(672, 208)
        Me.gridOPLATA.TabIndex = 9
        Me.gridOPLATA.TabStop = False
        '
        'CntMnuOplata
        '
        Me.CntMnuOplata.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuAddOplata, Me.MnuEditOplata, Me.MnuDelOplata, Me.MenuItem15, Me.MnuP, Me.MenuItem16, Me.MnuR, Me.MenuItem17, Me.MnuFiltr, Me.MenuItem19, Me.MnuFindLOplata, Me.MenuItem21, Me.MnuColorOplata, Me.MnuTunGridOplata, Me.MenuItem30, Me.MnuItogi})
        '
        'MnuAddOplata
        '
        Me.MnuAddOplata.Index = 0
        Me.MnuAddOplata.Text = "Добавить"
        Me.MnuAddOplata.Visible = False
        '
        'MnuEditOplata
        '
        Me.MnuEditOplata.Index = 1
        Me.MnuEditOplata.Text = "Изменить"
        Me.MnuEditOplata.Visible = False
        '
        'MnuDelOplata
        '
        Me.MnuDelOplata.Checked = True
        Me.MnuDelOplata.Index = 2
        Me.MnuDelOplata.Text = "Удалить"
        Me.MnuDelOplata.Visible = False
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 3
        Me.MenuItem15.Text = "-"
        Me.MenuItem15.Visible = False
        '
        'MnuP
        '
        Me.MnuP.Index = 4
        Me.MnuP.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuP_SPR_VAL_OPR, Me.MnuP_SPR_RUB})
        Me.MnuP.Text = "Перенос данных"
        Me.MnuP.Visible = False
        '
        'MnuP_SPR_VAL_OPR
        '
        Me.MnuP_SPR_VAL_OPR.Index = 0
        Me.MnuP_SPR_VAL_OPR.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuP_New_SPR_VAL_OPR, Me.MnuP_EXIST_SPR_VAL_OPR})
        Me.MnuP_SPR_VAL_OPR.Text = "в Справку о валютных операциях"
        '
        'MnuP_New_SPR_VAL_OPR
        '
        Me.MnuP_New_SPR_VAL_OPR.Index = 0
        Me.MnuP_New_SPR_VAL_OPR.Text = "в новую справку "
        '
        'MnuP_EXIST_SPR_VAL_OPR
        '
        Me.MnuP_EXIST_SPR_VAL_OPR.Index = 1
        Me.MnuP_EXIST_SPR_VAL_OPR.Text = "в существующую справку "
        '
        'MnuP_SPR_RUB
        '
        Me.MnuP_SPR_RUB.Index = 1
        Me.MnuP_SPR_RUB.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuP_NEW_SPR_RUB, Me.MnuP_EXIST_SPR_RUB})
        Me.MnuP_SPR_RUB.Text = "в Справку о поступлении валюты РФ"
        '
        'MnuP_NEW_SPR_RUB
        '
        Me.MnuP_NEW_SPR_RUB.Index = 0
        Me.MnuP_NEW_SPR_RUB.Text = "в новую справку "
        '
        'MnuP_EXIST_SPR_RUB
        '
        Me.MnuP_EXIST_SPR_RUB.Index = 1
        Me.MnuP_EXIST_SPR_RUB.Text = "в существующую справку "
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 5
        Me.MenuItem16.Text = "-"
        Me.MenuItem16.Visible = False
        '
        'MnuR
        '
        Me.MnuR.Index = 6
        Me.MnuR.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuROplata_SPR_CONFIRM, Me.MnuROplata_Oplata})
        Me.MnuR.Text = "Распределение"
        Me.MnuR.Visible = False
        '
        'MnuROplata_SPR_CONFIRM
        '
        Me.MnuROplata_SPR_CONFIRM.Index = 0
        Me.MnuROplata_SPR_CONFIRM.Text = "Платежа на ПД"
        '
        'MnuROplata_Oplata
        '
        Me.MnuROplata_Oplata.Index = 1
        Me.MnuROplata_Oplata.Text = "Возврата на Платежи"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 7
        Me.MenuItem17.Text = "-"
        Me.MenuItem17.Visible = False
        '
        'MnuFiltr
        '
        Me.MnuFiltr.Index = 8
        Me.MnuFiltr.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuFiltr_All, Me.MnuFiltr_CurPS, Me.MnuFiltr_PoPS, Me.MnuFiltr_BezPS, Me.MnuFiltr_RaspredPD, Me.MnuFiltr_RaspredVozv, Me.MenuItem18, Me.MnuFiltr_Enh})
        Me.MnuFiltr.Text = "Фильтр"
        Me.MnuFiltr.Visible = False
        '
        'MnuFiltr_All
        '
        Me.MnuFiltr_All.Index = 0
        Me.MnuFiltr_All.Text = "Все Платежи"
        '
        'MnuFiltr_CurPS
        '
        Me.MnuFiltr_CurPS.Index = 1
        Me.MnuFiltr_CurPS.Text = "Платежи по текущему ПС"
        '
        'MnuFiltr_PoPS
        '
        Me.MnuFiltr_PoPS.Index = 2
        Me.MnuFiltr_PoPS.Text = "Платежи по ПС"
        '
        'MnuFiltr_BezPS
        '
        Me.MnuFiltr_BezPS.Index = 3
        Me.MnuFiltr_BezPS.Text = "Платежи без ПС"
        '
        'MnuFiltr_RaspredPD
        '
        Me.MnuFiltr_RaspredPD.Index = 4
        Me.MnuFiltr_RaspredPD.Text = "Платежи с распределением на ПД"
        '
        'MnuFiltr_RaspredVozv
        '
        Me.MnuFiltr_RaspredVozv.Index = 5
        Me.MnuFiltr_RaspredVozv.Text = "Возвраты (Платежи) с распределением на Платежи (Возвраты)"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 6
        Me.MenuItem18.Text = "-"
        '
        'MnuFiltr_Enh
        '
        Me.MnuFiltr_Enh.Index = 7
        Me.MnuFiltr_Enh.Text = "Расширенный фильтр по Платежам"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 9
        Me.MenuItem19.Text = "-"
        Me.MenuItem19.Visible = False
        '
        'MnuFindLOplata
        '
        Me.MnuFindLOplata.Index = 10
        Me.MnuFindLOplata.Text = "Поиск локальный"
        Me.MnuFindLOplata.Visible = False
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 11
        Me.MenuItem21.Text = "-"
        Me.MenuItem21.Visible = False
        '
        'MnuColorOplata
        '
        Me.MnuColorOplata.Index = 12
        Me.MnuColorOplata.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuShowLegOplata, Me.MnuColorOffOplata})
        Me.MnuColorOplata.Text = "Цветовая поддержка"
        Me.MnuColorOplata.Visible = False
        '
        'MnuShowLegOplata
        '
        Me.MnuShowLegOplata.Index = 0
        Me.MnuShowLegOplata.Text = "Условные обозначения"
        '
        'MnuColorOffOplata
        '
        Me.MnuColorOffOplata.Index = 1
        Me.MnuColorOffOplata.Text = "Отключить"
        '
        'MnuTunGridOplata
        '
        Me.MnuTunGridOplata.Index = 13
        Me.MnuTunGridOplata.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuTunGrid_UserOplata, Me.MnuTunGrid_DefaultOplata, Me.MenuItem28, Me.MnuTunGrid_ModOplata})
        Me.MnuTunGridOplata.Text = "Настройка формы"
        '
        'MnuTunGrid_UserOplata
        '
        Me.MnuTunGrid_UserOplata.Checked = True
        Me.MnuTunGrid_UserOplata.Index = 0
        Me.MnuTunGrid_UserOplata.Text = "Пользовательская"
        '
        'MnuTunGrid_DefaultOplata
        '
        Me.MnuTunGrid_DefaultOplata.Index = 1
        Me.MnuTunGrid_DefaultOplata.Text = "По умолчанию"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 2
        Me.MenuItem28.Text = "-"
        '
        'MnuTunGrid_ModOplata
        '
        Me.MnuTunGrid_ModOplata.Index = 3
        Me.MnuTunGrid_ModOplata.Text = "Изменить пользовательскую настройку"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 14
        Me.MenuItem30.Text = "-"
        Me.MenuItem30.Visible = False
        '
        'MnuItogi
        '
        Me.MnuItogi.Index = 15
        Me.MnuItogi.Text = "Итоги по Платежам"
        Me.MnuItogi.Visible = False
        '
        'tabOPLATA_DOGOVOR
        '
        Me.tabOPLATA_DOGOVOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOPLATA_DOGOVOR.Controls.Add(Me.btnEditOplata)
        Me.tabOPLATA_DOGOVOR.Controls.Add(Me.btnRemoveOplata)
        Me.tabOPLATA_DOGOVOR.Controls.Add(Me.btnAddOplata)
        Me.tabOPLATA_DOGOVOR.Controls.Add(Me.gridOPLATA_DOGOVOR)
        Me.tabOPLATA_DOGOVOR.Controls.Add(Me.GroupBox5)
        Me.tabOPLATA_DOGOVOR.Location = New System.Drawing.Point(4, 64)
        Me.tabOPLATA_DOGOVOR.Name = "tabOPLATA_DOGOVOR"
        Me.tabOPLATA_DOGOVOR.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOPLATA_DOGOVOR.Size = New System.Drawing.Size(710, 323)
        Me.tabOPLATA_DOGOVOR.TabIndex = 11
        Me.tabOPLATA_DOGOVOR.Text = "6. Платежи другого Банка"
        Me.tabOPLATA_DOGOVOR.UseVisualStyleBackColor = True
        '
        'btnEditOplata
        '
        Me.btnEditOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditOplata.BackColor = System.Drawing.Color.Transparent
        Me.btnEditOplata.Enabled = False
        Me.btnEditOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditOplata.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditOplata.Location = New System.Drawing.Point(670, 81)
        Me.btnEditOplata.Name = "btnEditOplata"
        Me.btnEditOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnEditOplata.TabIndex = 51
        Me.btnEditOplata.UseVisualStyleBackColor = False
        '
        'btnRemoveOplata
        '
        Me.btnRemoveOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveOplata.Enabled = False
        Me.btnRemoveOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveOplata.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemoveOplata.Location = New System.Drawing.Point(670, 110)
        Me.btnRemoveOplata.Name = "btnRemoveOplata"
        Me.btnRemoveOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnRemoveOplata.TabIndex = 52
        Me.btnRemoveOplata.UseVisualStyleBackColor = True
        '
        'btnAddOplata
        '
        Me.btnAddOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOplata.BackColor = System.Drawing.Color.Transparent
        Me.btnAddOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddOplata.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddOplata.Location = New System.Drawing.Point(670, 52)
        Me.btnAddOplata.Name = "btnAddOplata"
        Me.btnAddOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnAddOplata.TabIndex = 50
        Me.btnAddOplata.UseVisualStyleBackColor = False
        '
        'gridOPLATA_DOGOVOR
        '
        Me.gridOPLATA_DOGOVOR.AllowUserToAddRows = False
        Me.gridOPLATA_DOGOVOR.AllowUserToDeleteRows = False
        Me.gridOPLATA_DOGOVOR.AllowUserToOrderColumns = True
        Me.gridOPLATA_DOGOVOR.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGray
        Me.gridOPLATA_DOGOVOR.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.gridOPLATA_DOGOVOR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOPLATA_DOGOVOR.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.gridOPLATA_DOGOVOR.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.gridOPLATA_DOGOVOR.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOPLATA_DOGOVOR.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gridOPLATA_DOGOVOR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOPLATA_DOGOVOR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.OPL_RESIDENT_ID, Me.OPL_DOG_ID, Me.OPL_DOG_NPP, Me.OPL_ID, Me.D_REFER, Me.DIRECTION, Me.KODOP, Me.TYPE_99010, Me.N_DOPSOGL, Me.D_DOPSOGL, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.D_OZHID, Me.KOR, Me.N_KOR, Me.OPL_KODS, Me.KODS_IN_BANK, Me.PR_PRED_DOC, Me.KOD_VAL, Me.PRIM, Me.REGNB, Me.DKOR, Me.PRIZ_138})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridOPLATA_DOGOVOR.DefaultCellStyle = DataGridViewCellStyle16
        Me.gridOPLATA_DOGOVOR.Legend = Nothing
        Me.gridOPLATA_DOGOVOR.Location = New System.Drawing.Point(6, 52)
        Me.gridOPLATA_DOGOVOR.Name = "gridOPLATA_DOGOVOR"
        Me.gridOPLATA_DOGOVOR.ReadOnly = True
        Me.gridOPLATA_DOGOVOR.RowHeadersVisible = False
        Me.gridOPLATA_DOGOVOR.RowHeadersWidth = 45
        Me.gridOPLATA_DOGOVOR.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridOPLATA_DOGOVOR.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.gridOPLATA_DOGOVOR.RowTemplate.Height = 19
        Me.gridOPLATA_DOGOVOR.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOPLATA_DOGOVOR.Size = New System.Drawing.Size(658, 266)
        Me.gridOPLATA_DOGOVOR.TabIndex = 3
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        '
        'OPL_RESIDENT_ID
        '
        Me.OPL_RESIDENT_ID.AllowUserToSee = False
        Me.OPL_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle19
        Me.OPL_RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.OPL_RESIDENT_ID.IsPrimaryKey = True
        Me.OPL_RESIDENT_ID.Name = "OPL_RESIDENT_ID"
        Me.OPL_RESIDENT_ID.ReadOnly = True
        Me.OPL_RESIDENT_ID.Visible = False
        '
        'OPL_DOG_ID
        '
        Me.OPL_DOG_ID.AllowUserToSee = False
        Me.OPL_DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_DOG_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.OPL_DOG_ID.HeaderText = "OPL_DOG_ID"
        Me.OPL_DOG_ID.IsPrimaryKey = True
        Me.OPL_DOG_ID.Name = "OPL_DOG_ID"
        Me.OPL_DOG_ID.ReadOnly = True
        Me.OPL_DOG_ID.Visible = False
        '
        'OPL_DOG_NPP
        '
        Me.OPL_DOG_NPP.AllowUserToSee = False
        Me.OPL_DOG_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_DOG_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_DOG_NPP.DataPropertyName = "DOG_NPP"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_DOG_NPP.DefaultCellStyle = DataGridViewCellStyle21
        Me.OPL_DOG_NPP.HeaderText = "OPL_DOG_NPP"
        Me.OPL_DOG_NPP.IsPrimaryKey = True
        Me.OPL_DOG_NPP.Name = "OPL_DOG_NPP"
        Me.OPL_DOG_NPP.ReadOnly = True
        Me.OPL_DOG_NPP.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle22
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        '
        'D_REFER
        '
        Me.D_REFER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd.MM.yyyy"
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle23
        Me.D_REFER.HeaderText = "Дата платежа"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 72
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle24
        Me.DIRECTION.HeaderText = "Направление платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DIRECTION.Width = 84
        '
        'KODOP
        '
        Me.KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle25
        Me.KODOP.HeaderText = "Код вида операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 66
        '
        'TYPE_99010
        '
        Me.TYPE_99010.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_99010.DataPropertyName = "TYPE_99010"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.DefaultCellStyle = DataGridViewCellStyle26
        Me.TYPE_99010.HeaderText = "Детализация кода 99010"
        Me.TYPE_99010.Name = "TYPE_99010"
        Me.TYPE_99010.ReadOnly = True
        Me.TYPE_99010.Visible = False
        '
        'N_DOPSOGL
        '
        Me.N_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle27
        Me.N_DOPSOGL.HeaderText = "Номер дополнительного соглашения"
        Me.N_DOPSOGL.Name = "N_DOPSOGL"
        Me.N_DOPSOGL.ReadOnly = True
        Me.N_DOPSOGL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_DOPSOGL.Width = 130
        '
        'D_DOPSOGL
        '
        Me.D_DOPSOGL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOPSOGL.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_DOPSOGL.HeaderText = "Дата дополнительного соглашения"
        Me.D_DOPSOGL.Name = "D_DOPSOGL"
        Me.D_DOPSOGL.ReadOnly = True
        Me.D_DOPSOGL.Width = 115
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle29
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 68
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle30
        Me.SUMP.HeaderText = "Сумма платежа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle31
        Me.VALK.HeaderText = "Код валюты контракта (договора)"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 77
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = CType(1, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle32
        Me.SUMK.HeaderText = "Сумма в валюте контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        '
        'D_OZHID
        '
        Me.D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = CType(2, BCCAS.Data.GridViewTextBoxColumn.StyleFormat)
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle33
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 82
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle34
        Me.KOR.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.HeaderText = "Признак корректировки записи"
        Me.KOR.Image = My.Resources.Resources.img_Check_16x16
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'N_KOR
        '
        Me.N_KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle35
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        Me.N_KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_KOR.Width = 97
        '
        'OPL_KODS
        '
        Me.OPL_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_KODS.DefaultCellStyle = DataGridViewCellStyle36
        Me.OPL_KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.OPL_KODS.Name = "OPL_KODS"
        Me.OPL_KODS.ReadOnly = True
        Me.OPL_KODS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPL_KODS.Width = 128
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle37
        Me.KODS_IN_BANK.HeaderText = "Код страны банка - нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 80
        '
        'PR_PRED_DOC
        '
        Me.PR_PRED_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle38
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        Me.PR_PRED_DOC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'KOD_VAL
        '
        Me.KOD_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle39
        Me.KOD_VAL.HeaderText = "Код валюты корреспондентсткого счета"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Width = 130
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle40
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIM.Width = 200
        '
        'REGNB
        '
        Me.REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.DefaultCellStyle = DataGridViewCellStyle41
        Me.REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения"
        Me.REGNB.Name = "REGNB"
        Me.REGNB.ReadOnly = True
        Me.REGNB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.REGNB.Width = 120
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle42
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 110
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle43
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.rbOD_ForDOG_ID)
        Me.GroupBox5.Controls.Add(Me.rbOD_ForDOG_NPP)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(696, 40)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'rbOD_ForDOG_ID
        '
        Me.rbOD_ForDOG_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbOD_ForDOG_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOD_ForDOG_ID.Location = New System.Drawing.Point(8, 13)
        Me.rbOD_ForDOG_ID.Name = "rbOD_ForDOG_ID"
        Me.rbOD_ForDOG_ID.Size = New System.Drawing.Size(248, 20)
        Me.rbOD_ForDOG_ID.TabIndex = 1
        Me.rbOD_ForDOG_ID.Text = "Платежи по всем условиям контракта"
        '
        'rbOD_ForDOG_NPP
        '
        Me.rbOD_ForDOG_NPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbOD_ForDOG_NPP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbOD_ForDOG_NPP.Location = New System.Drawing.Point(360, 13)
        Me.rbOD_ForDOG_NPP.Name = "rbOD_ForDOG_NPP"
        Me.rbOD_ForDOG_NPP.Size = New System.Drawing.Size(320, 20)
        Me.rbOD_ForDOG_NPP.TabIndex = 2
        Me.rbOD_ForDOG_NPP.Text = "Платежи по контракту (доп. соглашению)"
        '
        'TabITOGO
        '
        Me.TabITOGO.AutoScroll = True
        Me.TabITOGO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabITOGO.Controls.Add(Me.LbForFocus)
        Me.TabITOGO.Controls.Add(Me.Label49)
        Me.TabITOGO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabITOGO.Location = New System.Drawing.Point(4, 64)
        Me.TabITOGO.Name = "TabITOGO"
        Me.TabITOGO.Size = New System.Drawing.Size(710, 323)
        Me.TabITOGO.TabIndex = 7
        Me.TabITOGO.Text = "7. Расчёты по контракту"
        '
        'LbForFocus
        '
        Me.LbForFocus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbForFocus.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus.Location = New System.Drawing.Point(488, 280)
        Me.LbForFocus.Name = "LbForFocus"
        Me.LbForFocus.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus.TabIndex = 7
        '
        'Label49
        '
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.Location = New System.Drawing.Point(8, 7)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(624, 40)
        Me.Label49.TabIndex = 29
        Me.Label49.Text = "ЗДЕСЬ БУДУТ ИТОГИ ВО ВСЕВОЗМОЖНЫХ ВЦК(В ВИДЕ ГРИДА) + В ВАЛЮТЕ ПЕРЕСЧЁТА (ПО У" & _
            "МОЛЧАНИЮ В ТЕКУЩЕЙ ВАЛЮТЕ ЦЕНЫ, ДЛЯ ЭТОГО НУЖЕН СПРАВОЧНИК КУРСОВ ВАЛЮТ)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnFindInPart1)
        Me.GroupBox2.Controls.Add(Me.btnAddInPartner)
        Me.GroupBox2.Controls.Add(Me.cmbListInPartner)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(718, 46)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Основной (первый) контрагент"
        '
        'btnFindInPart1
        '
        Me.btnFindInPart1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindInPart1.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindInPart1.Location = New System.Drawing.Point(654, 17)
        Me.btnFindInPart1.Name = "btnFindInPart1"
        Me.btnFindInPart1.Size = New System.Drawing.Size(26, 23)
        Me.btnFindInPart1.TabIndex = 7
        Me.btnFindInPart1.TabStop = False
        '
        'btnAddInPartner
        '
        Me.btnAddInPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddInPartner.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddInPartner.Location = New System.Drawing.Point(685, 17)
        Me.btnAddInPartner.Name = "btnAddInPartner"
        Me.btnAddInPartner.Size = New System.Drawing.Size(26, 23)
        Me.btnAddInPartner.TabIndex = 4
        Me.btnAddInPartner.TabStop = False
        Me.TTKodUsl.SetToolTip(Me.btnAddInPartner, "Добавить Иностранного контрагента")
        '
        'cmbListInPartner
        '
        Me.cmbListInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbListInPartner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListInPartner.ForeColor = System.Drawing.Color.Black
        Me.cmbListInPartner.Location = New System.Drawing.Point(8, 18)
        Me.cmbListInPartner.Name = "cmbListInPartner"
        Me.cmbListInPartner.Size = New System.Drawing.Size(640, 21)
        Me.cmbListInPartner.TabIndex = 3
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(617, 550)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(106, 31)
        Me.btnExit.TabIndex = 31
        Me.btnExit.Text = "Закрыть"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(509, 550)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(102, 31)
        Me.btnSave.TabIndex = 30
        Me.btnSave.Text = "Сохранить"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnAddKodContract)
        Me.GroupBox1.Controls.Add(Me.cmbKodContract)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(718, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Вид контракта"
        '
        'btnAddKodContract
        '
        Me.btnAddKodContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddKodContract.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddKodContract.Location = New System.Drawing.Point(685, 17)
        Me.btnAddKodContract.Name = "btnAddKodContract"
        Me.btnAddKodContract.Size = New System.Drawing.Size(26, 23)
        Me.btnAddKodContract.TabIndex = 6
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.ForeColor = System.Drawing.Color.Black
        Me.cmbKodContract.Location = New System.Drawing.Point(8, 18)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(671, 21)
        Me.cmbKodContract.TabIndex = 1
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_KONTR.Location = New System.Drawing.Point(116, 106)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.Size = New System.Drawing.Size(422, 20)
        Me.tbN_KONTR.TabIndex = 5
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_KONTR.Location = New System.Drawing.Point(622, 106)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.Size = New System.Drawing.Size(104, 20)
        Me.tbD_KONTR.TabIndex = 6
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label50.Location = New System.Drawing.Point(566, 104)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(50, 20)
        Me.Label50.TabIndex = 37
        Me.Label50.Text = "дата "
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TTKodUsl
        '
        Me.TTKodUsl.AutoPopDelay = 15000
        Me.TTKodUsl.InitialDelay = 500
        Me.TTKodUsl.ReshowDelay = 100
        Me.TTKodUsl.ShowAlways = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(8, 104)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(102, 18)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "Контракт №"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Location = New System.Drawing.Point(8, 550)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(200, 31)
        Me.BtnAutor.TabIndex = 60
        Me.BtnAutor.Text = "Авторизовать"
        '
        'chkPRIZ_PROLONG
        '
        Me.chkPRIZ_PROLONG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_PROLONG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkPRIZ_PROLONG.Location = New System.Drawing.Point(12, 129)
        Me.chkPRIZ_PROLONG.Name = "chkPRIZ_PROLONG"
        Me.chkPRIZ_PROLONG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPRIZ_PROLONG.Size = New System.Drawing.Size(697, 20)
        Me.chkPRIZ_PROLONG.TabIndex = 7
        Me.chkPRIZ_PROLONG.Text = "содержатся условия о возможности продления (пролонгации) без подписания дополнени" & _
            "й и изменений к контракту (договору)     "
        '
        'FrmDOGOVOR_Contract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(733, 590)
        Me.Controls.Add(Me.chkPRIZ_PROLONG)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.tbD_KONTR)
        Me.Controls.Add(Me.tbN_KONTR)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.TabPS_Contract)
        Me.Controls.Add(Me.GroupBox2)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = My.Resources.Resources.ico_Contract
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(749, 628)
        Me.Name = "FrmDOGOVOR_Contract"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "FrmDOGOVOR_Contract"
        Me.TabPS_Contract.ResumeLayout(False)
        Me.TabContractRekvizit.ResumeLayout(False)
        Me.TabContractRekvizit.PerformLayout()
        Me.TabIn_PartnerRekvizit.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.gbOtherPartners.ResumeLayout(False)
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDopInformation.ResumeLayout(False)
        Me.TabDopInformation.PerformLayout()
        Me.gbLoad.ResumeLayout(False)
        Me.gbLoad.PerformLayout()
        Me.gbPRIM.ResumeLayout(False)
        Me.gbPRIM.PerformLayout()
        Me.TabPS.ResumeLayout(False)
        Me.TabPS.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.gridPS_DOG_ID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.gridPS_DOG_NPP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOPLATA.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.gbOPLATA.ResumeLayout(False)
        CType(Me.gridOPLATA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOPLATA_DOGOVOR.ResumeLayout(False)
        CType(Me.gridOPLATA_DOGOVOR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.TabITOGO.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
