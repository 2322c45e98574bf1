Partial Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbKodContract = New System.Windows.Forms.ComboBox()
        Me.tbN_PS = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbRegN1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbRegN2 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbKodContract = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.TabPS_Credit = New System.Windows.Forms.TabControl()
        Me.TabNULL = New System.Windows.Forms.TabPage()
        Me.TabResidentRekvizit = New System.Windows.Forms.TabPage()
        Me.tbDGR = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.BtnRekvFromSprav = New System.Windows.Forms.Button()
        Me.tbKPP = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbOGRN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbOffice = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbKorpus = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbHouse = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbStreet = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbPunkt = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbCity = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbRegion = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbSub = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbNameR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabIn_PartnerRekvizit = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridPartners = New BCCAS.Data.GridView()
        Me.DOG_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GpbIN_PART = New System.Windows.Forms.GroupBox()
        Me.tbKod = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbCountry = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbInPartner = New System.Windows.Forms.TextBox()
        Me.TabContractRekvizit = New System.Windows.Forms.TabPage()
        Me.btnSelectVID_USLUG = New System.Windows.Forms.Button()
        Me.btnTransh = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.btnEditDogovor = New System.Windows.Forms.Button()
        Me.btnAddDogovor = New System.Windows.Forms.Button()
        Me.BtnClrDogovor = New System.Windows.Forms.Button()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.tbF2_R3_G10 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tbF2_R3_G8 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.tbR3_G7 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.tbKVALK = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbNameValw = New System.Windows.Forms.TextBox()
        Me.TabPerevod = New System.Windows.Forms.TabPage()
        Me.chkPerevod = New System.Windows.Forms.CheckBox()
        Me.PnlPerevod = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.GridPerevod = New BCCAS.Data.GridView()
        Me.PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OFORM_PEREVOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.lbStar = New System.Windows.Forms.Label()
        Me.lbPR_PS = New System.Windows.Forms.Label()
        Me.btnDelPerevod = New System.Windows.Forms.Button()
        Me.btnDownPerevod = New System.Windows.Forms.Button()
        Me.btnUpPerevod = New System.Windows.Forms.Button()
        Me.btnEditPerevod = New System.Windows.Forms.Button()
        Me.btnAddPerevod = New System.Windows.Forms.Button()
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox()
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox()
        Me.tbD_OFORM_PEREVOD = New System.Windows.Forms.TextBox()
        Me.tbREGNB2 = New System.Windows.Forms.TextBox()
        Me.mtbREGNB1 = New System.Windows.Forms.MaskedTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnFillNAMEB_OFORM = New System.Windows.Forms.Button()
        Me.tbNAMEB_OFORM = New System.Windows.Forms.TextBox()
        Me.TabPS_MOD = New System.Windows.Forms.TabPage()
        Me.tbN_DOC_PEREOF = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox()
        Me.BtnPS_MOD = New System.Windows.Forms.Button()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tbN_PS_MOD = New System.Windows.Forms.TextBox()
        Me.TabPS_DR = New System.Windows.Forms.TabPage()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox()
        Me.TabDopInformation = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbD_PRED_PROJECT_DOG = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tbD_PRED_SIGNED_DOG = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.LbForFocus_7 = New System.Windows.Forms.Label()
        Me.tbDATE_PS_NAPRAV = New System.Windows.Forms.TextBox()
        Me.cmbTYPE_PS_NAPRAV = New System.Windows.Forms.ComboBox()
        Me.tbDATE_DOC_PRED = New System.Windows.Forms.TextBox()
        Me.cmbTYPE_DOC_PRED = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TabPaymentCredit = New System.Windows.Forms.TabPage()
        Me.tbF2_R8_2 = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.tbF2_R61_G4 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.tbF2_R61_G3 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cmbF2_R61_G2 = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.tbF2_R61_G1 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TabZadolgnost = New System.Windows.Forms.TabPage()
        Me.lbForFocus8_3 = New System.Windows.Forms.Label()
        Me.tbF2_R62_G3_DATE = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.cmbF2_R62_G1 = New System.Windows.Forms.ComboBox()
        Me.tbF2_R62_G2 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.tbNAMEV = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.PnlZadol = New System.Windows.Forms.Panel()
        Me.gridZADOL = New System.Windows.Forms.DataGrid()
        Me.btnDelZadol = New System.Windows.Forms.Button()
        Me.btnEditZadol = New System.Windows.Forms.Button()
        Me.btnAddZadol = New System.Windows.Forms.Button()
        Me.TabGRAF_VOZVRAT = New System.Windows.Forms.TabPage()
        Me.tbF2_R64_USL = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.tbOS_USL = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.chkF2_R9_1_2 = New System.Windows.Forms.CheckBox()
        Me.chkF2_R9_1_1 = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.cmbNameVALK_VOZV = New System.Windows.Forms.ComboBox()
        Me.cmbVALK_VOZV = New System.Windows.Forms.ComboBox()
        Me.btnDelVozv = New System.Windows.Forms.Button()
        Me.btnEditVozv = New System.Windows.Forms.Button()
        Me.btnAddVozv = New System.Windows.Forms.Button()
        Me.gridGRAF_VOZVR = New System.Windows.Forms.DataGrid()
        Me.tbSUM_PROC = New System.Windows.Forms.TextBox()
        Me.tbD_PROC = New System.Windows.Forms.TextBox()
        Me.tbSUM_VOZV = New System.Windows.Forms.TextBox()
        Me.tbD_VOZV = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TabLabelInvestirovanie = New System.Windows.Forms.TabPage()
        Me.tbF2_R67_SUM = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.chkF2_R66_INVEST = New System.Windows.Forms.CheckBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TabZAIM = New System.Windows.Forms.TabPage()
        Me.tbNameVALKZaim = New System.Windows.Forms.TextBox()
        Me.tbVALKZaim = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.btnDelZaim = New System.Windows.Forms.Button()
        Me.btnEditZaim = New System.Windows.Forms.Button()
        Me.btnAddZaim = New System.Windows.Forms.Button()
        Me.gridZAIM = New System.Windows.Forms.DataGrid()
        Me.tbNameSTRZaim = New System.Windows.Forms.TextBox()
        Me.tbSUM_PROCZaim = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.tbSUMPZaim = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.tbKODStrZaim = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.cmbInPartner = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TabPodpisi = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR2 = New System.Windows.Forms.TextBox()
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomB = New System.Windows.Forms.ComboBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiB = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabOplata_VBK = New System.Windows.Forms.TabPage()
        Me.btnDeleteOplataVBK = New System.Windows.Forms.Button()
        Me.btnEditOplataVBK = New System.Windows.Forms.Button()
        Me.btnAddOplataVBK = New System.Windows.Forms.Button()
        Me.gridOplata_VBK = New BCCAS.Data.GridView()
        Me.OPL_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP_XML = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_VBK_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_99010 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_VBK_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REGNB_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabSPR_CONFIRM_VBK = New System.Windows.Forms.TabPage()
        Me.btnDeleteSprConfirmVBK = New System.Windows.Forms.Button()
        Me.btnEditSprConfirmVBK = New System.Windows.Forms.Button()
        Me.btnAddSprConfirmVBK = New System.Windows.Forms.Button()
        Me.gridSPR_CONFIRM_VBK = New BCCAS.Data.GridView()
        Me.PD_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_NPP_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD_XML = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_POST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_REGNB_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_CALC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TabZadol = New System.Windows.Forms.TabPage()
        Me.pnlZadolFormula = New System.Windows.Forms.Panel()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lbZadolFormula1 = New System.Windows.Forms.Label()
        Me.lbZadolFormula = New System.Windows.Forms.Label()
        Me.gridZadolCalc = New BCCAS.Data.GridView()
        Me.GridViewTextBoxColumn2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn12 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn13 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn31 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn32 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn33 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Column1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbD_PS = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.BtnAutor = New System.Windows.Forms.Button()
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label84 = New System.Windows.Forms.Label()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.cmbRezerv = New System.Windows.Forms.ComboBox()
        Me.chkPRIZ_NOT_USE = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPS_Credit.SuspendLayout()
        Me.TabResidentRekvizit.SuspendLayout()
        Me.TabIn_PartnerRekvizit.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpbIN_PART.SuspendLayout()
        Me.TabContractRekvizit.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabPerevod.SuspendLayout()
        Me.PnlPerevod.SuspendLayout()
        CType(Me.GridPerevod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabPS_MOD.SuspendLayout()
        Me.TabPS_DR.SuspendLayout()
        Me.TabDopInformation.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPaymentCredit.SuspendLayout()
        Me.TabZadolgnost.SuspendLayout()
        Me.PnlZadol.SuspendLayout()
        CType(Me.gridZADOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGRAF_VOZVRAT.SuspendLayout()
        CType(Me.gridGRAF_VOZVR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLabelInvestirovanie.SuspendLayout()
        Me.TabZAIM.SuspendLayout()
        CType(Me.gridZAIM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.TabPodpisi.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabOplata_VBK.SuspendLayout()
        CType(Me.gridOplata_VBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_CONFIRM_VBK.SuspendLayout()
        CType(Me.gridSPR_CONFIRM_VBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabZadol.SuspendLayout()
        Me.pnlZadolFormula.SuspendLayout()
        CType(Me.gridZadolCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKodContract.Location = New System.Drawing.Point(219, 23)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(672, 21)
        Me.cmbKodContract.TabIndex = 0
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(363, 50)
        Me.tbN_PS.MaxLength = 8
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(316, 20)
        Me.tbN_PS.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(681, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 24)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "/"
        '
        'tbRegN1
        '
        Me.tbRegN1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.Location = New System.Drawing.Point(697, 50)
        Me.tbRegN1.Mask = "0000"
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.tbRegN1.Size = New System.Drawing.Size(40, 20)
        Me.tbRegN1.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(737, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "/"
        '
        'tbRegN2
        '
        Me.tbRegN2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.Location = New System.Drawing.Point(753, 50)
        Me.tbRegN2.MaxLength = 4
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.Size = New System.Drawing.Size(40, 20)
        Me.tbRegN2.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(793, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 24)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "/"
        '
        'tbKodContract
        '
        Me.tbKodContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKodContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKodContract.Location = New System.Drawing.Point(809, 50)
        Me.tbKodContract.Name = "tbKodContract"
        Me.tbKodContract.ReadOnly = True
        Me.tbKodContract.Size = New System.Drawing.Size(24, 20)
        Me.tbKodContract.TabIndex = 5
        Me.tbKodContract.TabStop = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(833, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 24)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "/"
        '
        'cmbSave
        '
        Me.cmbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(13, 562)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(102, 31)
        Me.cmbSave.TabIndex = 45
        Me.cmbSave.Text = "Сохранить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(784, 563)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(106, 31)
        Me.btnExit.TabIndex = 48
        Me.btnExit.Text = "Закрыть"
        '
        'TabPS_Credit
        '
        Me.TabPS_Credit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPS_Credit.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabPS_Credit.Controls.Add(Me.TabNULL)
        Me.TabPS_Credit.Controls.Add(Me.TabResidentRekvizit)
        Me.TabPS_Credit.Controls.Add(Me.TabIn_PartnerRekvizit)
        Me.TabPS_Credit.Controls.Add(Me.TabContractRekvizit)
        Me.TabPS_Credit.Controls.Add(Me.TabPerevod)
        Me.TabPS_Credit.Controls.Add(Me.TabPS_MOD)
        Me.TabPS_Credit.Controls.Add(Me.TabPS_DR)
        Me.TabPS_Credit.Controls.Add(Me.TabDopInformation)
        Me.TabPS_Credit.Controls.Add(Me.TabPaymentCredit)
        Me.TabPS_Credit.Controls.Add(Me.TabZadolgnost)
        Me.TabPS_Credit.Controls.Add(Me.TabGRAF_VOZVRAT)
        Me.TabPS_Credit.Controls.Add(Me.TabLabelInvestirovanie)
        Me.TabPS_Credit.Controls.Add(Me.TabZAIM)
        Me.TabPS_Credit.Controls.Add(Me.TabPodpisi)
        Me.TabPS_Credit.Controls.Add(Me.TabOplata_VBK)
        Me.TabPS_Credit.Controls.Add(Me.TabSPR_CONFIRM_VBK)
        Me.TabPS_Credit.Controls.Add(Me.TabZadol)
        Me.TabPS_Credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_Credit.HotTrack = True
        Me.TabPS_Credit.ItemSize = New System.Drawing.Size(400, 18)
        Me.TabPS_Credit.Location = New System.Drawing.Point(10, 101)
        Me.TabPS_Credit.Multiline = True
        Me.TabPS_Credit.Name = "TabPS_Credit"
        Me.TabPS_Credit.SelectedIndex = 0
        Me.TabPS_Credit.Size = New System.Drawing.Size(883, 456)
        Me.TabPS_Credit.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabPS_Credit.TabIndex = 39
        Me.TabPS_Credit.TabStop = False
        '
        'TabNULL
        '
        Me.TabNULL.Location = New System.Drawing.Point(4, 106)
        Me.TabNULL.Name = "TabNULL"
        Me.TabNULL.Size = New System.Drawing.Size(875, 346)
        Me.TabNULL.TabIndex = 14
        Me.TabNULL.Text = "NULL"
        Me.TabNULL.UseVisualStyleBackColor = True
        '
        'TabResidentRekvizit
        '
        Me.TabResidentRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabResidentRekvizit.Controls.Add(Me.tbDGR)
        Me.TabResidentRekvizit.Controls.Add(Me.Label94)
        Me.TabResidentRekvizit.Controls.Add(Me.BtnRekvFromSprav)
        Me.TabResidentRekvizit.Controls.Add(Me.tbKPP)
        Me.TabResidentRekvizit.Controls.Add(Me.Label13)
        Me.TabResidentRekvizit.Controls.Add(Me.tbINN)
        Me.TabResidentRekvizit.Controls.Add(Me.Label12)
        Me.TabResidentRekvizit.Controls.Add(Me.tbOGRN)
        Me.TabResidentRekvizit.Controls.Add(Me.Label10)
        Me.TabResidentRekvizit.Controls.Add(Me.tbOffice)
        Me.TabResidentRekvizit.Controls.Add(Me.Label9)
        Me.TabResidentRekvizit.Controls.Add(Me.tbKorpus)
        Me.TabResidentRekvizit.Controls.Add(Me.Label8)
        Me.TabResidentRekvizit.Controls.Add(Me.tbHouse)
        Me.TabResidentRekvizit.Controls.Add(Me.Label7)
        Me.TabResidentRekvizit.Controls.Add(Me.tbStreet)
        Me.TabResidentRekvizit.Controls.Add(Me.Label6)
        Me.TabResidentRekvizit.Controls.Add(Me.tbPunkt)
        Me.TabResidentRekvizit.Controls.Add(Me.Label5)
        Me.TabResidentRekvizit.Controls.Add(Me.tbCity)
        Me.TabResidentRekvizit.Controls.Add(Me.Label4)
        Me.TabResidentRekvizit.Controls.Add(Me.tbRegion)
        Me.TabResidentRekvizit.Controls.Add(Me.Label3)
        Me.TabResidentRekvizit.Controls.Add(Me.tbSub)
        Me.TabResidentRekvizit.Controls.Add(Me.Label2)
        Me.TabResidentRekvizit.Controls.Add(Me.tbNameR)
        Me.TabResidentRekvizit.Controls.Add(Me.Label1)
        Me.TabResidentRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabResidentRekvizit.Location = New System.Drawing.Point(4, 106)
        Me.TabResidentRekvizit.Name = "TabResidentRekvizit"
        Me.TabResidentRekvizit.Size = New System.Drawing.Size(875, 346)
        Me.TabResidentRekvizit.TabIndex = 0
        Me.TabResidentRekvizit.Text = "1. Сведения о резиденте"
        '
        'tbDGR
        '
        Me.tbDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR.Location = New System.Drawing.Point(376, 210)
        Me.tbDGR.MaxLength = 10
        Me.tbDGR.Name = "tbDGR"
        Me.tbDGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR.Size = New System.Drawing.Size(75, 20)
        Me.tbDGR.TabIndex = 21
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.Silver
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label94.Location = New System.Drawing.Point(8, 210)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(360, 20)
        Me.Label94.TabIndex = 40
        Me.Label94.Text = "Дата внесения записи в государственный реестр"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRekvFromSprav
        '
        Me.BtnRekvFromSprav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRekvFromSprav.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnRekvFromSprav.Location = New System.Drawing.Point(7, 296)
        Me.BtnRekvFromSprav.Name = "BtnRekvFromSprav"
        Me.BtnRekvFromSprav.Size = New System.Drawing.Size(184, 23)
        Me.BtnRekvFromSprav.TabIndex = 39
        Me.BtnRekvFromSprav.Text = "Заполнить из справочника"
        '
        'tbKPP
        '
        Me.tbKPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(376, 261)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(188, 20)
        Me.tbKPP.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 261)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(360, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Код причины постановки на учет (КПП)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(376, 236)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(188, 20)
        Me.tbINN.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(360, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Идентификационный номер налогоплательщика (ИНН)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.Location = New System.Drawing.Point(376, 185)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(188, 20)
        Me.tbOGRN.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(360, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Основной государственный регистрационный номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOffice
        '
        Me.tbOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOffice.Location = New System.Drawing.Point(570, 160)
        Me.tbOffice.MaxLength = 50
        Me.tbOffice.Name = "tbOffice"
        Me.tbOffice.Size = New System.Drawing.Size(296, 20)
        Me.tbOffice.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(456, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Офис (квартира)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKorpus
        '
        Me.tbKorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKorpus.Location = New System.Drawing.Point(376, 160)
        Me.tbKorpus.MaxLength = 50
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.Size = New System.Drawing.Size(75, 20)
        Me.tbKorpus.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(232, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Корпус (строение)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbHouse
        '
        Me.tbHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbHouse.Location = New System.Drawing.Point(169, 160)
        Me.tbHouse.MaxLength = 50
        Me.tbHouse.Name = "tbHouse"
        Me.tbHouse.Size = New System.Drawing.Size(55, 20)
        Me.tbHouse.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Номер дома (владение)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbStreet
        '
        Me.tbStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbStreet.Location = New System.Drawing.Point(232, 135)
        Me.tbStreet.MaxLength = 250
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(634, 20)
        Me.tbStreet.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPunkt
        '
        Me.tbPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPunkt.Location = New System.Drawing.Point(232, 110)
        Me.tbPunkt.MaxLength = 50
        Me.tbPunkt.Name = "tbPunkt"
        Me.tbPunkt.Size = New System.Drawing.Size(634, 20)
        Me.tbPunkt.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Населённый пункт"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCity
        '
        Me.tbCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbCity.Location = New System.Drawing.Point(232, 85)
        Me.tbCity.MaxLength = 50
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(634, 20)
        Me.tbCity.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(216, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Город"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbRegion
        '
        Me.tbRegion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegion.Location = New System.Drawing.Point(232, 60)
        Me.tbRegion.MaxLength = 50
        Me.tbRegion.Name = "tbRegion"
        Me.tbRegion.Size = New System.Drawing.Size(634, 20)
        Me.tbRegion.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Район"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSub
        '
        Me.tbSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSub.Location = New System.Drawing.Point(232, 35)
        Me.tbSub.MaxLength = 50
        Me.tbSub.Name = "tbSub"
        Me.tbSub.Size = New System.Drawing.Size(634, 20)
        Me.tbSub.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Субъект РФ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameR
        '
        Me.tbNameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameR.Location = New System.Drawing.Point(232, 10)
        Me.tbNameR.MaxLength = 300
        Me.tbNameR.Name = "tbNameR"
        Me.tbNameR.Size = New System.Drawing.Size(634, 20)
        Me.tbNameR.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabIn_PartnerRekvizit
        '
        Me.TabIn_PartnerRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabIn_PartnerRekvizit.CausesValidation = False
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GroupBox4)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GpbIN_PART)
        Me.TabIn_PartnerRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabIn_PartnerRekvizit.Location = New System.Drawing.Point(4, 106)
        Me.TabIn_PartnerRekvizit.Name = "TabIn_PartnerRekvizit"
        Me.TabIn_PartnerRekvizit.Size = New System.Drawing.Size(875, 346)
        Me.TabIn_PartnerRekvizit.TabIndex = 1
        Me.TabIn_PartnerRekvizit.Text = "2. Реквизиты нерезидента (нерезидентов)"
        Me.TabIn_PartnerRekvizit.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.gridPartners)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 122)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(857, 303)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Другие нерезиденты по кредитному договору"
        '
        'gridPartners
        '
        Me.gridPartners.AllowUserToAddRows = False
        Me.gridPartners.AllowUserToDeleteRows = False
        Me.gridPartners.AllowUserToOrderColumns = True
        Me.gridPartners.AllowUserToResizeRows = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.LightGray
        Me.gridPartners.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle39
        Me.gridPartners.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPartners.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPartners.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPartners.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.gridPartners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPartners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DOG_IN_PART_ID, Me.PARTNER_ID, Me.NPP, Me.NAMEP, Me.NAMES, Me.KODS})
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPartners.DefaultCellStyle = DataGridViewCellStyle41
        Me.gridPartners.Legend = Nothing
        Me.gridPartners.Location = New System.Drawing.Point(6, 19)
        Me.gridPartners.Name = "gridPartners"
        Me.gridPartners.ReadOnly = True
        Me.gridPartners.RowHeadersWidth = 50
        Me.gridPartners.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPartners.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.gridPartners.RowsNumbering = True
        Me.gridPartners.RowTemplate.Height = 19
        Me.gridPartners.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPartners.Size = New System.Drawing.Size(843, 278)
        Me.gridPartners.TabIndex = 9
        '
        'DOG_IN_PART_ID
        '
        Me.DOG_IN_PART_ID.AllowUserToSee = False
        Me.DOG_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOG_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_IN_PART_ID.DataPropertyName = "DOG_IN_PART_ID"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOG_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle43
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
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle44
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PARTNER_ID.Visible = False
        '
        'NPP
        '
        Me.NPP.AllowUserToSee = False
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle45
        Me.NPP.HeaderText = "Номер п/п"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NPP.Visible = False
        '
        'NAMEP
        '
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle46
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
