Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    'NOTA BENE: La procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOplataD))
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbD_SPR_PRED = New System.Windows.Forms.Label
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.tabOPLATA_D = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.tabOPLATA = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.gbNotBankUK = New System.Windows.Forms.GroupBox
        Me.tbREGNB_NOT_BANK_UK2 = New System.Windows.Forms.TextBox
        Me.tbREGNB_NOT_BANK_UK1 = New System.Windows.Forms.TextBox
        Me.txtRegnbNotBankUK = New System.Windows.Forms.Label
        Me.txtRegnbNotBankUK2 = New System.Windows.Forms.Label
        Me.chkPR_NOT_BANK_UK = New System.Windows.Forms.CheckBox
        Me.cmbPR_PRED_DOC = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbPRIZ_138 = New System.Windows.Forms.ComboBox
        Me.chkPR_NO_DOCUMENTS = New System.Windows.Forms.CheckBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.btnPRIZ_REASON_KOR_info = New System.Windows.Forms.PictureBox
        Me.cmbPRIZ_REASON_KOR = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.tbN_KOR = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.chkKOR = New System.Windows.Forms.CheckBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.tbD_IZM_FOR_KOR = New System.Windows.Forms.TextBox
        Me.chkPRIZ_BCARD = New System.Windows.Forms.CheckBox
        Me.cmbNameKOD_VAL = New System.Windows.Forms.ComboBox
        Me.cmbKOD_VAL = New System.Windows.Forms.ComboBox
        Me.BtnClrPS = New System.Windows.Forms.Button
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.chkPRIZ_FIX = New System.Windows.Forms.CheckBox
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.btnSelectKODOP = New System.Windows.Forms.Button
        Me.tbKODOP = New System.Windows.Forms.TextBox
        Me.btnFindDog = New System.Windows.Forms.Button
        Me.btnTuningKODOP = New System.Windows.Forms.Button
        Me.gbZarubezhSchet = New System.Windows.Forms.GroupBox
        Me.tbZarubezhSchet_SWIFT = New System.Windows.Forms.TextBox
        Me.tbZarubezhSchet_BankName = New System.Windows.Forms.TextBox
        Me.btnZarubezhSchet_Add = New System.Windows.Forms.Button
        Me.btnZarubezhSchet_Find = New System.Windows.Forms.Button
        Me.cmbZARUBEZH_SCHET = New System.Windows.Forms.ComboBox
        Me.txtZarubezhSchet = New System.Windows.Forms.Label
        Me.txtKodsInBank = New System.Windows.Forms.Label
        Me.cmbKODS_IN_BANK = New System.Windows.Forms.ComboBox
        Me.cmbKodsInBank_CountryName = New System.Windows.Forms.ComboBox
        Me.chkPRIZ_OUT = New System.Windows.Forms.CheckBox
        Me.cmbTYPE_99010 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbTYPE = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox
        Me.cmbVALK = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbSUMP = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox
        Me.cmbVALP = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbKODOP = New System.Windows.Forms.ComboBox
        Me.tbNPP = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbD_REFER = New System.Windows.Forms.TextBox
        Me.tbN_REFER = New System.Windows.Forms.TextBox
        Me.grbSchet = New System.Windows.Forms.GroupBox
        Me.tbTypeSchet = New System.Windows.Forms.TextBox
        Me.tbVALWSchet = New System.Windows.Forms.TextBox
        Me.cmbNumSchet = New System.Windows.Forms.ComboBox
        Me.btnAddSCHET = New System.Windows.Forms.Button
        Me.btnFindSchet = New System.Windows.Forms.Button
        Me.tabIN_PART = New System.Windows.Forms.TabPage
        Me.gbTHIRD_PARTY = New System.Windows.Forms.GroupBox
        Me.tbTHIRD_PARTY_KODS_NAME = New System.Windows.Forms.TextBox
        Me.tbTHIRD_PARTY_KODS = New System.Windows.Forms.TextBox
        Me.btnFindThirdParty = New System.Windows.Forms.Button
        Me.txtTHIRD_PARTY = New System.Windows.Forms.Label
        Me.txtTHIRD_PARTY_KODS = New System.Windows.Forms.Label
        Me.tbTHIRD_PARTY_INN = New System.Windows.Forms.TextBox
        Me.txtTHIRD_PARTY_INN = New System.Windows.Forms.Label
        Me.btnAddThirdParty = New System.Windows.Forms.Button
        Me.cmbTHIRD_PARTY = New System.Windows.Forms.ComboBox
        Me.gbIN_PART_BANK = New System.Windows.Forms.GroupBox
        Me.btnFindInPartBank = New System.Windows.Forms.Button
        Me.cmbKODS_Name = New System.Windows.Forms.ComboBox
        Me.cmbKODS = New System.Windows.Forms.ComboBox
        Me.txtIN_PART_BANK = New System.Windows.Forms.Label
        Me.txtKODS = New System.Windows.Forms.Label
        Me.tbHP = New System.Windows.Forms.TextBox
        Me.txtHP = New System.Windows.Forms.Label
        Me.tbSWIFT = New System.Windows.Forms.TextBox
        Me.txtSWIFT = New System.Windows.Forms.Label
        Me.tbBIK = New System.Windows.Forms.TextBox
        Me.txtBIK = New System.Windows.Forms.Label
        Me.btnAddIN_PART_BANK = New System.Windows.Forms.Button
        Me.cmbIN_PART_BANK = New System.Windows.Forms.ComboBox
        Me.gbIN_PART = New System.Windows.Forms.GroupBox
        Me.btnFindInPartner = New System.Windows.Forms.Button
        Me.tbNameSTR_IN_PART = New System.Windows.Forms.TextBox
        Me.tbKODS_IN_PART = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.tbIN_PART_INN = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnAddInPartner = New System.Windows.Forms.Button
        Me.cmbListInPartner = New System.Windows.Forms.ComboBox
        Me.tabUSLUGI = New System.Windows.Forms.TabPage
        Me.tb = New System.Windows.Forms.GroupBox
        Me.tbKOD_VAL = New System.Windows.Forms.TextBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.tbKODOP_FIRST = New System.Windows.Forms.TextBox
        Me.cmbKODOP_FIRST = New System.Windows.Forms.ComboBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.tbD_REFER_FIRST = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cmbVID_DIRECTION_FIRST = New System.Windows.Forms.ComboBox
        Me.btnSelectF402_KODOP = New System.Windows.Forms.Button
        Me.cmbF402_KODOP = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnFillFromTabInPart = New System.Windows.Forms.Button
        Me.btnSelectVID_USLUG = New System.Windows.Forms.Button
        Me.btnFillFromTabOPLATA = New System.Windows.Forms.Button
        Me.tbSUM_VAL = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.tbD_VAL = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.cmbVID_DIRECTION = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cmbPRIM_NAMES_DOLG = New System.Windows.Forms.ComboBox
        Me.cmbPRIM_KODS_DOLG = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.tbPRIM_INN_DOLG = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.tbPRIM2 = New System.Windows.Forms.TextBox
        Me.lbF402_DOP_INFO_1 = New System.Windows.Forms.Label
        Me.tbPRIM1 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.lbF402_DOP_INFO_2 = New System.Windows.Forms.Label
        Me.tbPRIM_USL = New System.Windows.Forms.TextBox
        Me.lbPRIM402 = New System.Windows.Forms.Label
        Me.cmbPRIM_NAMES = New System.Windows.Forms.ComboBox
        Me.tbBIK_UPOLNOMB = New System.Windows.Forms.TextBox
        Me.cmbPRIM_KODS = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.LbKSTR = New System.Windows.Forms.Label
        Me.tbPRIM_IN_PART_BANK_USLUG = New System.Windows.Forms.TextBox
        Me.CmbKOD_IO_USLUG = New System.Windows.Forms.ComboBox
        Me.tabDOGOVOR = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.tbD_KONTR_OTHER = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.tbN_KONTR_OTHER = New System.Windows.Forms.TextBox
        Me.chkF1_R3_G9 = New System.Windows.Forms.CheckBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.chkCHECK_321P = New System.Windows.Forms.CheckBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.tbIN_PART_BANK = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.BtnClrDogovor = New System.Windows.Forms.Button
        Me.tbN_PS = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.tbVID_USLUG = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.tbD_BEGIN = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.tbNameValw = New System.Windows.Forms.TextBox
        Me.tbSUM = New System.Windows.Forms.TextBox
        Me.tbKVALW = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.tbIN_PART = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.tbVID_KONTR = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.tabDOP_INFO = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chkNOT_VAL_PROD = New System.Windows.Forms.CheckBox
        Me.tbPERCENT_VAL_PROD = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.tbCOUNT_DAYS_VAL_PROD = New System.Windows.Forms.TextBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.btnVAL_PROD_Info = New System.Windows.Forms.PictureBox
        Me.lbProcentD_VAL_PROD = New System.Windows.Forms.Label
        Me.tbD_VAL_PROD = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.tbSUM_VAL_PROD = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.gbLoad = New System.Windows.Forms.GroupBox
        Me.tbPLAT_GUID = New System.Windows.Forms.TextBox
        Me.txtPLAT_GUID = New System.Windows.Forms.Label
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox
        Me.txtU_ISB_ID = New System.Windows.Forms.Label
        Me.txtD_AUTHORISE = New System.Windows.Forms.Label
        Me.txtD_LOAD = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.tbD_LOAD = New System.Windows.Forms.TextBox
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.tbDATE_KONTR_SROK = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.cmbKONTR_SROK = New System.Windows.Forms.ComboBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.tbKONTR_SROK_PS = New System.Windows.Forms.TextBox
        Me.tbKONTR_SROK_DOGOVOR = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LbForFocus = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.gbCASH = New System.Windows.Forms.GroupBox
        Me.tbD_CASH_IMPORT = New System.Windows.Forms.TextBox
        Me.txtD_CASH_IMPORT = New System.Windows.Forms.Label
        Me.chkCASH_PRIZ_OUT = New System.Windows.Forms.CheckBox
        Me.txtCASH_PRIZ_OUT = New System.Windows.Forms.Label
        Me.tbD_CASH_SCHET_KASSA = New System.Windows.Forms.TextBox
        Me.txtD_CASH_SCHET_KASSA = New System.Windows.Forms.Label
        Me.cmbPR_CASH = New System.Windows.Forms.ComboBox
        Me.btnPrim_Info = New System.Windows.Forms.PictureBox
        Me.tbPRIM_Full = New System.Windows.Forms.TextBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.lbD_AVANS = New System.Windows.Forms.Label
        Me.tbD_AVANS = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.tbFIO_OPER = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.tbD_SPR_DR_BANK = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.tbD_OZHID = New System.Windows.Forms.TextBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbD_SPR_PRED = New System.Windows.Forms.TextBox
        Me.tbPRIM_BANK = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.tbN_PLAT = New System.Windows.Forms.TextBox
        Me.tbD_PLAT = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbPRIM = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbN_PS_OLD = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabGRAF_VOZVR = New System.Windows.Forms.TabPage
        Me.btnGrafEdit = New System.Windows.Forms.Button
        Me.btnGrafRemove = New System.Windows.Forms.Button
        Me.btnGrafAdd = New System.Windows.Forms.Button
        Me.gridGrafVozvr = New BCCAS.Data.GridView
        Me.GRAF_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.GRAF_VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUM_VOZV = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_PROC = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUM_PROC = New BCCAS.Data.GridViewTextBoxColumn
        Me.OS_USL = New BCCAS.Data.GridViewTextBoxColumn
        Me.GRAF_UNI_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.GRAF_MIGRATE_SURROGAT = New BCCAS.Data.GridViewTextBoxColumn
        Me.tab788P = New System.Windows.Forms.TabPage
        Me.btnDTEdit = New System.Windows.Forms.Button
        Me.btnDTRemove = New System.Windows.Forms.Button
        Me.btnDTAdd = New System.Windows.Forms.Button
        Me.gridDT = New BCCAS.Data.GridView
        Me.DT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.ND = New BCCAS.Data.GridViewTextBoxColumn
        Me.G0121 = New BCCAS.Data.GridViewTextBoxColumn
        Me.G221 = New BCCAS.Data.GridViewTextBoxColumn
        Me.G222 = New BCCAS.Data.GridViewTextBoxColumn
        Me.G28221 = New BCCAS.Data.GridViewTextBoxColumn
        Me.G28212 = New BCCAS.Data.GridViewTextBoxColumn
        Me.DT_STATUS_DESCRIPTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.ND_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.G0121_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.G221_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.G222_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.G28221_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.G28212_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.EXIST_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.COMMENT_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.FILE_NAME_QUERY = New BCCAS.Data.GridViewTextBoxColumn
        Me.REC_ID_FULL = New BCCAS.Data.GridViewTextBoxColumn
        Me.FILE_NAME_ARJ = New BCCAS.Data.GridViewTextBoxColumn
        Me.FILE_NAME_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.FILE_NAME_ES = New BCCAS.Data.GridViewTextBoxColumn
        Me.REC_ID_FULL_ES = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMEV_CBR = New BCCAS.Data.GridViewTextBoxColumn
        Me.STATUS_DT = New BCCAS.Data.GridViewTextBoxColumn
        Me.TTKod402 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnTuner = New System.Windows.Forms.Button
        Me.chkStream = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.tabOPLATA_D.SuspendLayout()
        Me.tabOPLATA.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbNotBankUK.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        CType(Me.btnPRIZ_REASON_KOR_info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbZarubezhSchet.SuspendLayout()
        Me.grbSchet.SuspendLayout()
        Me.tabIN_PART.SuspendLayout()
        Me.gbTHIRD_PARTY.SuspendLayout()
        Me.gbIN_PART_BANK.SuspendLayout()
        Me.gbIN_PART.SuspendLayout()
        Me.tabUSLUGI.SuspendLayout()
        Me.tb.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.tabDOGOVOR.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.tabDOP_INFO.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.btnVAL_PROD_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbLoad.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.gbCASH.SuspendLayout()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabGRAF_VOZVR.SuspendLayout()
        CType(Me.gridGrafVozvr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab788P.SuspendLayout()
        CType(Me.gridDT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(778, 619)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 54
        Me.BtnExit.Text = "Закрыть"
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(679, 619)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(93, 23)
        Me.BtnAdd.TabIndex = 53
        Me.BtnAdd.Text = "Добавить"
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 15000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'lbD_SPR_PRED
        '
        Me.lbD_SPR_PRED.BackColor = System.Drawing.Color.Silver
        Me.lbD_SPR_PRED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_SPR_PRED.Location = New System.Drawing.Point(8, 82)
        Me.lbD_SPR_PRED.Name = "lbD_SPR_PRED"
        Me.lbD_SPR_PRED.Size = New System.Drawing.Size(249, 20)
        Me.lbD_SPR_PRED.TabIndex = 126
        Me.lbD_SPR_PRED.Text = "Дата представления документов (СВО)"
        Me.lbD_SPR_PRED.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTipKODOP.SetToolTip(Me.lbD_SPR_PRED, "Дата представления документов, связанных с проведением операции")
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(11, 619)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(200, 23)
        Me.BtnAutor.TabIndex = 50
        Me.BtnAutor.Text = "Авторизовать"
        '
        'tabOPLATA_D
        '
        Me.tabOPLATA_D.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabOPLATA_D.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabOPLATA_D.Controls.Add(Me.TabNotVisible)
        Me.tabOPLATA_D.Controls.Add(Me.tabOPLATA)
        Me.tabOPLATA_D.Controls.Add(Me.tabIN_PART)
        Me.tabOPLATA_D.Controls.Add(Me.tabUSLUGI)
        Me.tabOPLATA_D.Controls.Add(Me.tabDOGOVOR)
        Me.tabOPLATA_D.Controls.Add(Me.tabDOP_INFO)
        Me.tabOPLATA_D.Controls.Add(Me.tabGRAF_VOZVR)
        Me.tabOPLATA_D.Controls.Add(Me.tab788P)
        Me.tabOPLATA_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabOPLATA_D.HotTrack = True
        Me.tabOPLATA_D.ItemSize = New System.Drawing.Size(600, 22)
        Me.tabOPLATA_D.Location = New System.Drawing.Point(8, 0)
        Me.tabOPLATA_D.Multiline = True
        Me.tabOPLATA_D.Name = "tabOPLATA_D"
        Me.tabOPLATA_D.SelectedIndex = 0
        Me.tabOPLATA_D.ShowToolTips = True
        Me.tabOPLATA_D.Size = New System.Drawing.Size(866, 617)
        Me.tabOPLATA_D.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabOPLATA_D.TabIndex = 30
        Me.tabOPLATA_D.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 76)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(858, 537)
        Me.TabNotVisible.TabIndex = 4
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'tabOPLATA
        '
        Me.tabOPLATA.AutoScroll = True
        Me.tabOPLATA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOPLATA.Controls.Add(Me.GroupBox2)
        Me.tabOPLATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabOPLATA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabOPLATA.Location = New System.Drawing.Point(4, 76)
        Me.tabOPLATA.Name = "tabOPLATA"
        Me.tabOPLATA.Size = New System.Drawing.Size(858, 537)
        Me.tabOPLATA.TabIndex = 3
        Me.tabOPLATA.Text = "1. Основная информация"
        Me.tabOPLATA.ToolTipText = "Основная информация"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label86)
        Me.GroupBox2.Controls.Add(Me.gbNotBankUK)
        Me.GroupBox2.Controls.Add(Me.cmbPR_PRED_DOC)
        Me.GroupBox2.Controls.Add(Me.Label60)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cmbPRIZ_138)
        Me.GroupBox2.Controls.Add(Me.chkPR_NO_DOCUMENTS)
        Me.GroupBox2.Controls.Add(Me.Label84)
        Me.GroupBox2.Controls.Add(Me.GroupBox11)
        Me.GroupBox2.Controls.Add(Me.chkPRIZ_BCARD)
        Me.GroupBox2.Controls.Add(Me.cmbNameKOD_VAL)
        Me.GroupBox2.Controls.Add(Me.cmbKOD_VAL)
        Me.GroupBox2.Controls.Add(Me.BtnClrPS)
        Me.GroupBox2.Controls.Add(Me.btnFindPS)
        Me.GroupBox2.Controls.Add(Me.chkPRIZ_FIX)
        Me.GroupBox2.Controls.Add(Me.Label75)
        Me.GroupBox2.Controls.Add(Me.Label43)
        Me.GroupBox2.Controls.Add(Me.btnSelectKODOP)
        Me.GroupBox2.Controls.Add(Me.tbKODOP)
        Me.GroupBox2.Controls.Add(Me.btnFindDog)
        Me.GroupBox2.Controls.Add(Me.btnTuningKODOP)
        Me.GroupBox2.Controls.Add(Me.gbZarubezhSchet)
        Me.GroupBox2.Controls.Add(Me.cmbTYPE_99010)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cmbTYPE)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cmbNameVALK)
        Me.GroupBox2.Controls.Add(Me.cmbVALK)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tbSUMP)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbNameVALP)
        Me.GroupBox2.Controls.Add(Me.cmbVALP)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cmbDIRECTION)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.tbSUMK)
        Me.GroupBox2.Controls.Add(Me.cmbPS)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cmbKODOP)
        Me.GroupBox2.Controls.Add(Me.tbNPP)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.tbD_REFER)
        Me.GroupBox2.Controls.Add(Me.tbN_REFER)
        Me.GroupBox2.Controls.Add(Me.grbSchet)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, -4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(840, 536)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Silver
        Me.Label86.Location = New System.Drawing.Point(8, 510)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(500, 20)
        Me.Label86.TabIndex = 140
        Me.Label86.Text = "Признак использования банковской карты при списании денежных средств "
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbNotBankUK
        '
        Me.gbNotBankUK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbNotBankUK.Controls.Add(Me.tbREGNB_NOT_BANK_UK2)
        Me.gbNotBankUK.Controls.Add(Me.tbREGNB_NOT_BANK_UK1)
        Me.gbNotBankUK.Controls.Add(Me.txtRegnbNotBankUK)
        Me.gbNotBankUK.Controls.Add(Me.txtRegnbNotBankUK2)
        Me.gbNotBankUK.Controls.Add(Me.chkPR_NOT_BANK_UK)
        Me.gbNotBankUK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbNotBankUK.Location = New System.Drawing.Point(6, 359)
        Me.gbNotBankUK.Name = "gbNotBankUK"
        Me.gbNotBankUK.Size = New System.Drawing.Size(828, 44)
        Me.gbNotBankUK.TabIndex = 32
        Me.gbNotBankUK.TabStop = False
        Me.gbNotBankUK.Text = "    Проведение расчётов через счета резидента в уполномоченном банке, отличном от б" & _
            "анка УК"
        '
        'tbREGNB_NOT_BANK_UK2
        '
        Me.tbREGNB_NOT_BANK_UK2.Enabled = False
        Me.tbREGNB_NOT_BANK_UK2.Location = New System.Drawing.Point(413, 19)
        Me.tbREGNB_NOT_BANK_UK2.MaxLength = 4
        Me.tbREGNB_NOT_BANK_UK2.Name = "tbREGNB_NOT_BANK_UK2"
        Me.tbREGNB_NOT_BANK_UK2.Size = New System.Drawing.Size(50, 20)
        Me.tbREGNB_NOT_BANK_UK2.TabIndex = 2
        '
        'tbREGNB_NOT_BANK_UK1
        '
        Me.tbREGNB_NOT_BANK_UK1.Enabled = False
        Me.tbREGNB_NOT_BANK_UK1.Location = New System.Drawing.Point(344, 19)
        Me.tbREGNB_NOT_BANK_UK1.MaxLength = 4
        Me.tbREGNB_NOT_BANK_UK1.Name = "tbREGNB_NOT_BANK_UK1"
        Me.tbREGNB_NOT_BANK_UK1.Size = New System.Drawing.Size(50, 20)
        Me.tbREGNB_NOT_BANK_UK1.TabIndex = 1
        '
        'txtRegnbNotBankUK
        '
        Me.txtRegnbNotBankUK.BackColor = System.Drawing.Color.Silver
        Me.txtRegnbNotBankUK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRegnbNotBankUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRegnbNotBankUK.Location = New System.Drawing.Point(7, 19)
        Me.txtRegnbNotBankUK.Name = "txtRegnbNotBankUK"
        Me.txtRegnbNotBankUK.Size = New System.Drawing.Size(331, 20)
        Me.txtRegnbNotBankUK.TabIndex = 205
        Me.txtRegnbNotBankUK.Text = "Рег/пор номер банка, в котором проведены расчёты"
        Me.txtRegnbNotBankUK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRegnbNotBankUK2
        '
        Me.txtRegnbNotBankUK2.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtRegnbNotBankUK2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRegnbNotBankUK2.Location = New System.Drawing.Point(399, 16)
        Me.txtRegnbNotBankUK2.Name = "txtRegnbNotBankUK2"
        Me.txtRegnbNotBankUK2.Size = New System.Drawing.Size(11, 24)
        Me.txtRegnbNotBankUK2.TabIndex = 206
        Me.txtRegnbNotBankUK2.Text = "/"
        Me.txtRegnbNotBankUK2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPR_NOT_BANK_UK
        '
        Me.chkPR_NOT_BANK_UK.BackColor = System.Drawing.Color.Transparent
        Me.chkPR_NOT_BANK_UK.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPR_NOT_BANK_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPR_NOT_BANK_UK.Location = New System.Drawing.Point(7, -1)
        Me.chkPR_NOT_BANK_UK.Name = "chkPR_NOT_BANK_UK"
        Me.chkPR_NOT_BANK_UK.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPR_NOT_BANK_UK.Size = New System.Drawing.Size(593, 16)
        Me.chkPR_NOT_BANK_UK.TabIndex = 31
        Me.chkPR_NOT_BANK_UK.TabStop = False
        Me.chkPR_NOT_BANK_UK.UseVisualStyleBackColor = False
        '
        'cmbPR_PRED_DOC
        '
        Me.cmbPR_PRED_DOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_PRED_DOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_PRED_DOC.FormattingEnabled = True
        Me.cmbPR_PRED_DOC.Items.AddRange(New Object() {"", "1 – документы не представлены в соответствии с пунктами 2.7 и 2.15 181-И", resources.GetString("cmbPR_PRED_DOC.Items"), "3 – документы не представлены в соответствии с пунктами 2.2 и 2.23 181-И", "4 – документы представлены", "5 – документы не представлены в соответствии с абзацами вторым, третьим и" & _
                    " пятым подпункта 2.3 пункта 2 приложения 2 181-И"})
        Me.cmbPR_PRED_DOC.Location = New System.Drawing.Point(254, 106)
        Me.cmbPR_PRED_DOC.Name = "cmbPR_PRED_DOC"
        Me.cmbPR_PRED_DOC.Size = New System.Drawing.Size(580, 21)
        Me.cmbPR_PRED_DOC.TabIndex = 8
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Location = New System.Drawing.Point(8, 106)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(240, 21)
        Me.Label60.TabIndex = 139
        Me.Label60.Text = "Признак представления документов"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 328)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(240, 21)
        Me.Label7.TabIndex = 138
        Me.Label7.Text = "Валюта корреспондентского счёта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_138
        '
        Me.cmbPRIZ_138.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_138.FormattingEnabled = True
        Me.cmbPRIZ_138.Location = New System.Drawing.Point(296, 13)
        Me.cmbPRIZ_138.Name = "cmbPRIZ_138"
        Me.cmbPRIZ_138.Size = New System.Drawing.Size(91, 21)
        Me.cmbPRIZ_138.TabIndex = 0
        '
        'chkPR_NO_DOCUMENTS
        '
        Me.chkPR_NO_DOCUMENTS.Location = New System.Drawing.Point(254, 87)
        Me.chkPR_NO_DOCUMENTS.Name = "chkPR_NO_DOCUMENTS"
        Me.chkPR_NO_DOCUMENTS.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NO_DOCUMENTS.TabIndex = 3
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Silver
        Me.Label84.Location = New System.Drawing.Point(8, 83)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(240, 20)
        Me.Label84.TabIndex = 137
        Me.Label84.Text = "Признак ""без документов"""
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.btnPRIZ_REASON_KOR_info)
        Me.GroupBox11.Controls.Add(Me.cmbPRIZ_REASON_KOR)
        Me.GroupBox11.Controls.Add(Me.Label66)
        Me.GroupBox11.Controls.Add(Me.tbN_KOR)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.Label80)
        Me.GroupBox11.Controls.Add(Me.chkKOR)
        Me.GroupBox11.Controls.Add(Me.Label72)
        Me.GroupBox11.Controls.Add(Me.tbD_IZM_FOR_KOR)
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(393, 7)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(441, 93)
        Me.GroupBox11.TabIndex = 4
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Информация о корректировке записи"
        '
        'btnPRIZ_REASON_KOR_info
        '
        Me.btnPRIZ_REASON_KOR_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPRIZ_REASON_KOR_info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPRIZ_REASON_KOR_info.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnPRIZ_REASON_KOR_info.Location = New System.Drawing.Point(416, 66)
        Me.btnPRIZ_REASON_KOR_info.Name = "btnPRIZ_REASON_KOR_info"
        Me.btnPRIZ_REASON_KOR_info.Size = New System.Drawing.Size(20, 20)
        Me.btnPRIZ_REASON_KOR_info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPRIZ_REASON_KOR_info.TabIndex = 166
        Me.btnPRIZ_REASON_KOR_info.TabStop = False
        '
        'cmbPRIZ_REASON_KOR
        '
        Me.cmbPRIZ_REASON_KOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIZ_REASON_KOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_REASON_KOR.Location = New System.Drawing.Point(163, 66)
        Me.cmbPRIZ_REASON_KOR.MaxLength = 22
        Me.cmbPRIZ_REASON_KOR.Name = "cmbPRIZ_REASON_KOR"
        Me.cmbPRIZ_REASON_KOR.Size = New System.Drawing.Size(251, 21)
        Me.cmbPRIZ_REASON_KOR.TabIndex = 7
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Silver
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(5, 66)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(152, 21)
        Me.Label66.TabIndex = 138
        Me.Label66.Text = "Причина"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Location = New System.Drawing.Point(337, 20)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(99, 20)
        Me.tbN_KOR.TabIndex = 5
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(5, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(152, 20)
        Me.Label42.TabIndex = 127
        Me.Label42.Text = "Признак корректировки"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(183, 20)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(148, 20)
        Me.Label80.TabIndex = 137
        Me.Label80.Text = "Порядковый номер"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkKOR.Location = New System.Drawing.Point(163, 23)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 4
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(5, 43)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(326, 20)
        Me.Label72.TabIndex = 131
        Me.Label72.Text = "Дата документа - основания корректировки"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_IZM_FOR_KOR
        '
        Me.tbD_IZM_FOR_KOR.Enabled = False
        Me.tbD_IZM_FOR_KOR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbD_IZM_FOR_KOR.Location = New System.Drawing.Point(337, 43)
        Me.tbD_IZM_FOR_KOR.MaxLength = 10
        Me.tbD_IZM_FOR_KOR.Name = "tbD_IZM_FOR_KOR"
        Me.tbD_IZM_FOR_KOR.Size = New System.Drawing.Size(99, 20)
        Me.tbD_IZM_FOR_KOR.TabIndex = 6
        '
        'chkPRIZ_BCARD
        '
        Me.chkPRIZ_BCARD.AutoSize = True
        Me.chkPRIZ_BCARD.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPRIZ_BCARD.Location = New System.Drawing.Point(513, 514)
        Me.chkPRIZ_BCARD.Name = "chkPRIZ_BCARD"
        Me.chkPRIZ_BCARD.Size = New System.Drawing.Size(15, 14)
        Me.chkPRIZ_BCARD.TabIndex = 40
        '
        'cmbNameKOD_VAL
        '
        Me.cmbNameKOD_VAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameKOD_VAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameKOD_VAL.Location = New System.Drawing.Point(341, 328)
        Me.cmbNameKOD_VAL.Name = "cmbNameKOD_VAL"
        Me.cmbNameKOD_VAL.Size = New System.Drawing.Size(493, 21)
        Me.cmbNameKOD_VAL.TabIndex = 30
        Me.cmbNameKOD_VAL.TabStop = False
        '
        'cmbKOD_VAL
        '
        Me.cmbKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKOD_VAL.Location = New System.Drawing.Point(254, 328)
        Me.cmbKOD_VAL.MaxLength = 3
        Me.cmbKOD_VAL.Name = "cmbKOD_VAL"
        Me.cmbKOD_VAL.Size = New System.Drawing.Size(81, 21)
        Me.cmbKOD_VAL.TabIndex = 29
        '
        'BtnClrPS
        '
        Me.BtnClrPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrPS.Image = Global.ELSANOR.My.Resources.Resources.img_Clear_16x16
        Me.BtnClrPS.Location = New System.Drawing.Point(487, 129)
        Me.BtnClrPS.Name = "BtnClrPS"
        Me.BtnClrPS.Size = New System.Drawing.Size(26, 23)
        Me.BtnClrPS.TabIndex = 9
        Me.BtnClrPS.TabStop = False
        Me.BtnClrPS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(459, 129)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 10
        Me.btnFindPS.TabStop = False
        '
        'chkPRIZ_FIX
        '
        Me.chkPRIZ_FIX.Location = New System.Drawing.Point(374, 39)
        Me.chkPRIZ_FIX.Name = "chkPRIZ_FIX"
        Me.chkPRIZ_FIX.Size = New System.Drawing.Size(16, 16)
        Me.chkPRIZ_FIX.TabIndex = 1
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.Location = New System.Drawing.Point(8, 37)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(359, 20)
        Me.Label75.TabIndex = 132
        Me.Label75.Text = "Признак периодического фиксированного платежа"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Location = New System.Drawing.Point(8, 13)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(282, 21)
        Me.Label43.TabIndex = 129
        Me.Label43.Text = "Нормативный правовой акт Банка России"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelectKODOP
        '
        Me.btnSelectKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectKODOP.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnSelectKODOP.Location = New System.Drawing.Point(781, 177)
        Me.btnSelectKODOP.Name = "btnSelectKODOP"
        Me.btnSelectKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnSelectKODOP.TabIndex = 16
        Me.btnSelectKODOP.TabStop = False
        '
        'tbKODOP
        '
        Me.tbKODOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKODOP.Location = New System.Drawing.Point(341, 178)
        Me.tbKODOP.MaxLength = 0
        Me.tbKODOP.Name = "tbKODOP"
        Me.tbKODOP.ReadOnly = True
        Me.tbKODOP.Size = New System.Drawing.Size(436, 20)
        Me.tbKODOP.TabIndex = 124
        Me.tbKODOP.TabStop = False
        '
        'btnFindDog
        '
        Me.btnFindDog.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDog.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnFindDog.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindDog.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDog.Location = New System.Drawing.Point(556, 129)
        Me.btnFindDog.Name = "btnFindDog"
        Me.btnFindDog.Size = New System.Drawing.Size(279, 23)
        Me.btnFindDog.TabIndex = 11
        Me.btnFindDog.TabStop = False
        Me.btnFindDog.Text = "Выбрать Контракт (Договор) / доп.соглашение"
        Me.btnFindDog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTuningKODOP
        '
        Me.btnTuningKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTuningKODOP.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTuningKODOP.Location = New System.Drawing.Point(809, 177)
        Me.btnTuningKODOP.Name = "btnTuningKODOP"
        Me.btnTuningKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnTuningKODOP.TabIndex = 15
        Me.btnTuningKODOP.TabStop = False
        '
        'gbZarubezhSchet
        '
        Me.gbZarubezhSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbZarubezhSchet.Controls.Add(Me.tbZarubezhSchet_SWIFT)
        Me.gbZarubezhSchet.Controls.Add(Me.tbZarubezhSchet_BankName)
        Me.gbZarubezhSchet.Controls.Add(Me.btnZarubezhSchet_Add)
        Me.gbZarubezhSchet.Controls.Add(Me.btnZarubezhSchet_Find)
        Me.gbZarubezhSchet.Controls.Add(Me.cmbZARUBEZH_SCHET)
        Me.gbZarubezhSchet.Controls.Add(Me.txtZarubezhSchet)
        Me.gbZarubezhSchet.Controls.Add(Me.txtKodsInBank)
        Me.gbZarubezhSchet.Controls.Add(Me.cmbKODS_IN_BANK)
        Me.gbZarubezhSchet.Controls.Add(Me.cmbKodsInBank_CountryName)
        Me.gbZarubezhSchet.Controls.Add(Me.chkPRIZ_OUT)
        Me.gbZarubezhSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbZarubezhSchet.Location = New System.Drawing.Point(6, 410)
        Me.gbZarubezhSchet.Name = "gbZarubezhSchet"
        Me.gbZarubezhSchet.Size = New System.Drawing.Size(828, 70)
        Me.gbZarubezhSchet.TabIndex = 34
        Me.gbZarubezhSchet.TabStop = False
        Me.gbZarubezhSchet.Text = "    Проведение расчётов через счета резидента в банках за пределами РФ"
        '
        'tbZarubezhSchet_SWIFT
        '
        Me.tbZarubezhSchet_SWIFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbZarubezhSchet_SWIFT.Location = New System.Drawing.Point(394, 19)
        Me.tbZarubezhSchet_SWIFT.MaxLength = 0
        Me.tbZarubezhSchet_SWIFT.Name = "tbZarubezhSchet_SWIFT"
        Me.tbZarubezhSchet_SWIFT.ReadOnly = True
        Me.tbZarubezhSchet_SWIFT.Size = New System.Drawing.Size(100, 20)
        Me.tbZarubezhSchet_SWIFT.TabIndex = 128
        Me.tbZarubezhSchet_SWIFT.TabStop = False
        '
        'tbZarubezhSchet_BankName
        '
        Me.tbZarubezhSchet_BankName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbZarubezhSchet_BankName.Location = New System.Drawing.Point(248, 19)
        Me.tbZarubezhSchet_BankName.MaxLength = 0
        Me.tbZarubezhSchet_BankName.Name = "tbZarubezhSchet_BankName"
        Me.tbZarubezhSchet_BankName.ReadOnly = True
        Me.tbZarubezhSchet_BankName.Size = New System.Drawing.Size(140, 20)
        Me.tbZarubezhSchet_BankName.TabIndex = 127
        Me.tbZarubezhSchet_BankName.TabStop = False
        '
        'btnZarubezhSchet_Add
        '
        Me.btnZarubezhSchet_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZarubezhSchet_Add.Image = Global.ELSANOR.My.Resources.Resources.img_Add_16x16
        Me.btnZarubezhSchet_Add.Location = New System.Drawing.Point(797, 18)
        Me.btnZarubezhSchet_Add.Name = "btnZarubezhSchet_Add"
        Me.btnZarubezhSchet_Add.Size = New System.Drawing.Size(26, 23)
        Me.btnZarubezhSchet_Add.TabIndex = 124
        Me.btnZarubezhSchet_Add.TabStop = False
        '
        'btnZarubezhSchet_Find
        '
        Me.btnZarubezhSchet_Find.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZarubezhSchet_Find.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnZarubezhSchet_Find.Location = New System.Drawing.Point(769, 18)
        Me.btnZarubezhSchet_Find.Name = "btnZarubezhSchet_Find"
        Me.btnZarubezhSchet_Find.Size = New System.Drawing.Size(26, 23)
        Me.btnZarubezhSchet_Find.TabIndex = 125
        Me.btnZarubezhSchet_Find.TabStop = False
        '
        'cmbZARUBEZH_SCHET
        '
        Me.cmbZARUBEZH_SCHET.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbZARUBEZH_SCHET.DisplayMember = "N_SCHET"
        Me.cmbZARUBEZH_SCHET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZARUBEZH_SCHET.Location = New System.Drawing.Point(500, 19)
        Me.cmbZARUBEZH_SCHET.MaxLength = 50
        Me.cmbZARUBEZH_SCHET.Name = "cmbZARUBEZH_SCHET"
        Me.cmbZARUBEZH_SCHET.Size = New System.Drawing.Size(265, 21)
        Me.cmbZARUBEZH_SCHET.TabIndex = 1
        Me.cmbZARUBEZH_SCHET.ValueMember = "SCHET_ID"
        '
        'txtZarubezhSchet
        '
        Me.txtZarubezhSchet.BackColor = System.Drawing.Color.Silver
        Me.txtZarubezhSchet.ForeColor = System.Drawing.Color.Black
        Me.txtZarubezhSchet.Location = New System.Drawing.Point(7, 19)
        Me.txtZarubezhSchet.Name = "txtZarubezhSchet"
        Me.txtZarubezhSchet.Size = New System.Drawing.Size(235, 20)
        Me.txtZarubezhSchet.TabIndex = 122
        Me.txtZarubezhSchet.Text = "Банк, СВИФТ, номер счёта"
        Me.txtZarubezhSchet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKodsInBank
        '
        Me.txtKodsInBank.BackColor = System.Drawing.Color.Silver
        Me.txtKodsInBank.ForeColor = System.Drawing.Color.Black
        Me.txtKodsInBank.Location = New System.Drawing.Point(7, 43)
        Me.txtKodsInBank.Name = "txtKodsInBank"
        Me.txtKodsInBank.Size = New System.Drawing.Size(235, 21)
        Me.txtKodsInBank.TabIndex = 121
        Me.txtKodsInBank.Text = "Код страны банка-нерезидента"
        Me.txtKodsInBank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS_IN_BANK
        '
        Me.cmbKODS_IN_BANK.Enabled = False
        Me.cmbKODS_IN_BANK.Location = New System.Drawing.Point(248, 43)
        Me.cmbKODS_IN_BANK.Name = "cmbKODS_IN_BANK"
        Me.cmbKODS_IN_BANK.Size = New System.Drawing.Size(81, 21)
        Me.cmbKODS_IN_BANK.TabIndex = 5
        '
        'cmbKodsInBank_CountryName
        '
        Me.cmbKodsInBank_CountryName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodsInBank_CountryName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodsInBank_CountryName.Enabled = False
        Me.cmbKodsInBank_CountryName.Location = New System.Drawing.Point(335, 43)
        Me.cmbKodsInBank_CountryName.Name = "cmbKodsInBank_CountryName"
        Me.cmbKodsInBank_CountryName.Size = New System.Drawing.Size(229, 21)
        Me.cmbKodsInBank_CountryName.TabIndex = 6
        Me.cmbKodsInBank_CountryName.TabStop = False
        '
        'chkPRIZ_OUT
        '
        Me.chkPRIZ_OUT.BackColor = System.Drawing.Color.Transparent
        Me.chkPRIZ_OUT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPRIZ_OUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_OUT.Location = New System.Drawing.Point(8, -1)
        Me.chkPRIZ_OUT.Name = "chkPRIZ_OUT"
        Me.chkPRIZ_OUT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPRIZ_OUT.Size = New System.Drawing.Size(471, 16)
        Me.chkPRIZ_OUT.TabIndex = 33
        Me.chkPRIZ_OUT.TabStop = False
        Me.chkPRIZ_OUT.UseVisualStyleBackColor = False
        '
        'cmbTYPE_99010
        '
        Me.cmbTYPE_99010.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_99010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_99010.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE_99010.Location = New System.Drawing.Point(648, 202)
        Me.cmbTYPE_99010.Name = "cmbTYPE_99010"
        Me.cmbTYPE_99010.Size = New System.Drawing.Size(186, 21)
        Me.cmbTYPE_99010.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(459, 202)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(183, 21)
        Me.Label11.TabIndex = 119
        Me.Label11.Text = "Детализация для кода 99010"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPE
        '
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE.Location = New System.Drawing.Point(254, 202)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(201, 21)
        Me.cmbTYPE.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 202)
        Me.Label19.Name = "Label19"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
