Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbContractCode = New System.Windows.Forms.ComboBox()
        Me.lbUK_Number = New System.Windows.Forms.Label()
        Me.tbN_UK = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbRegN1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbRegN2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbPR_RES = New System.Windows.Forms.ComboBox()
        Me.lbD_UK = New System.Windows.Forms.Label()
        Me.tbD_UK = New System.Windows.Forms.TextBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabResidentDetails = New System.Windows.Forms.TabPage()
        Me.btnFillResidentDetails = New System.Windows.Forms.Button()
        Me.tbDGR = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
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
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbRegion = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tbSub = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbNameR = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tabPartnersDetails = New System.Windows.Forms.TabPage()
        Me.gridPartners = New BCCAS.Data.GridView()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMES = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_AFFILIATED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabDogovorDetails = New System.Windows.Forms.TabPage()
        Me.tbF2_R3_G10 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.tbF2_R3_G8 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.tbR3_G7 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.tbKVALK = New System.Windows.Forms.TextBox()
        Me.tbNameValw = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btnEditDogovor = New System.Windows.Forms.Button()
        Me.btnAddDogovor = New System.Windows.Forms.Button()
        Me.BtnClrDogovor = New System.Windows.Forms.Button()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.btnDogovorSelect = New System.Windows.Forms.Button()
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.tabTranche = New System.Windows.Forms.TabPage()
        Me.btnTranshEdit = New System.Windows.Forms.Button()
        Me.btnTranshRemove = New System.Windows.Forms.Button()
        Me.btnTranshAdd = New System.Windows.Forms.Button()
        Me.gridTransh = New BCCAS.Data.GridView()
        Me.TRANSH_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TRANSH_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_TR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TRANSH_D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TRANSH_UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TRANSH_MIGRATE_SURROGAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPerevodInfo = New System.Windows.Forms.TabPage()
        Me.btnEditPerevod = New System.Windows.Forms.Button()
        Me.btnDownPerevod = New System.Windows.Forms.Button()
        Me.btnUpPerevod = New System.Windows.Forms.Button()
        Me.btnRemovePerevod = New System.Windows.Forms.Button()
        Me.btnAddPerevod = New System.Windows.Forms.Button()
        Me.gridPerevod = New BCCAS.Data.GridView()
        Me.PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OFORM_PEREVOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MIGRATE_SURROGAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPereofInfo = New System.Windows.Forms.TabPage()
        Me.btnEditPereof = New System.Windows.Forms.Button()
        Me.btnRemovePereof = New System.Windows.Forms.Button()
        Me.btnAddPereof = New System.Windows.Forms.Button()
        Me.gridPereof = New BCCAS.Data.GridView()
        Me.tabRI_6 = New System.Windows.Forms.TabPage()
        Me.tbD_CLOSE_DR = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tabRI_7_1_2 = New System.Windows.Forms.TabPage()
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
        Me.Label55 = New System.Windows.Forms.Label()
        Me.tabRI_7_3 = New System.Windows.Forms.TabPage()
        Me.cmbINITIAL_DEBT_KOD = New System.Windows.Forms.ComboBox()
        Me.tbINITIAL_DEBT_REGNB2 = New System.Windows.Forms.TextBox()
        Me.tbINITIAL_DEBT_REGNB1 = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.tbINITIAL_DEBT_N_PS = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.tbF2_R62_G3_DATE = New System.Windows.Forms.TextBox()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.cmbF2_R62_G1 = New System.Windows.Forms.ComboBox()
        Me.tbF2_R62_G2 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.tbNAMEV = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tabRI_8_1_2 = New System.Windows.Forms.TabPage()
        Me.btnGrafEdit = New System.Windows.Forms.Button()
        Me.btnGrafRemove = New System.Windows.Forms.Button()
        Me.btnGrafAdd = New System.Windows.Forms.Button()
        Me.gridGrafVozvr = New BCCAS.Data.GridView()
        Me.GRAF_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GRAF_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_VOZV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VOZV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PROC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_PROC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OS_USL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GRAF_UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GRAF_MIGRATE_SURROGAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.chkF2_R9_1_2 = New System.Windows.Forms.CheckBox()
        Me.chkF2_R9_1_1 = New System.Windows.Forms.CheckBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.tabRI_8_3_4 = New System.Windows.Forms.TabPage()
        Me.tbF2_R67_SUM = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.chkF2_R66_INVEST = New System.Windows.Forms.CheckBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tabRI_8_5 = New System.Windows.Forms.TabPage()
        Me.btnZaimEdit = New System.Windows.Forms.Button()
        Me.btnZaimRemove = New System.Windows.Forms.Button()
        Me.btnZaimAdd = New System.Windows.Forms.Button()
        Me.gridZaim = New BCCAS.Data.GridView()
        Me.ZAIM_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_SUM_PROC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZAIM_MIGRATE_SURROGAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabResidentDetails_9 = New System.Windows.Forms.TabPage()
        Me.cmbP_KODS_Name = New System.Windows.Forms.ComboBox()
        Me.cmbP_KODS = New System.Windows.Forms.ComboBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.cmbP_PRIZ_CREDITOR = New System.Windows.Forms.ComboBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.tbDOCUMENT_DATE = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tbDOCUMENT_NUMBER = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tb8_DGR = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tb8_KPP = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tb8_INN = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tb8_OGRN = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tb8_Office = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tb8_Korpus = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tb8_House = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tb8_Street = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tb8_Punkt = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tb8_City = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tb8_Region = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.tb8_Sub = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.tb8_NameR = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.tabThirdParty = New System.Windows.Forms.TabPage()
        Me.gridThirdParty = New BCCAS.Data.GridView()
        Me.ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAME_9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnEditThirdParty = New System.Windows.Forms.Button()
        Me.btnDownThirdParty = New System.Windows.Forms.Button()
        Me.btnUpThirdParty = New System.Windows.Forms.Button()
        Me.btnRemoveThirdParty = New System.Windows.Forms.Button()
        Me.btnAddThirdParty = New System.Windows.Forms.Button()
        Me.tabOplataInfo = New System.Windows.Forms.TabPage()
        Me.btnDelAllOplata = New System.Windows.Forms.Button()
        Me.btnSumOplata = New System.Windows.Forms.Button()
        Me.btnEditOplata = New System.Windows.Forms.Button()
        Me.btnRemoveOplata = New System.Windows.Forms.Button()
        Me.btnAddOplata = New System.Windows.Forms.Button()
        Me.gridOplata = New BCCAS.Data.GridView()
        Me.OPLATA_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_VBK_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_VBK_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_99010 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CASH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.cntMnuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddOtherBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPDInfo = New System.Windows.Forms.TabPage()
        Me.btnDelAllPD = New System.Windows.Forms.Button()
        Me.btnSumPD = New System.Windows.Forms.Button()
        Me.btnEditPD = New System.Windows.Forms.Button()
        Me.btnRemovePD = New System.Windows.Forms.Button()
        Me.btnAddPD = New System.Windows.Forms.Button()
        Me.gridPD = New BCCAS.Data.GridView()
        Me.PD_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VEKSEL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PROC_PLAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NEVOZVR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_CALC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabZadol = New System.Windows.Forms.TabPage()
        Me.pnlZadolFormula = New System.Windows.Forms.Panel()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lbZadolFormula1 = New System.Windows.Forms.Label()
        Me.lbZadolFormula = New System.Windows.Forms.Label()
        Me.gridZadol = New BCCAS.Data.GridView()
        Me.GridViewTextBoxColumn2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn12 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn13 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn31 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn32 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn33 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Column1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabDopInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbDATE_DOC_PRED = New System.Windows.Forms.TextBox()
        Me.cmbTYPE_DOC_PRED = New System.Windows.Forms.ComboBox()
        Me.chkPRIZ_NOT_USE = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox()
        Me.LbForFocus_7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbD_PRED_PROJECT_DOG = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.tbD_PRED_SIGNED_DOG = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tabSignatures = New System.Windows.Forms.TabPage()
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
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomB = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiB = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tabDailyTransfer = New System.Windows.Forms.TabPage()
        Me.gbES = New System.Windows.Forms.GroupBox()
        Me.gridES = New BCCAS.Data.GridView()
        Me.DATE_F = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ARJFILENAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_KVITOK_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.STATUS_CHECK_DESCR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ND = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FILE_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btn4512Rec = New System.Windows.Forms.Button()
        Me.btn4512Clear = New System.Windows.Forms.Button()
        Me.tbPRIM_REC_SEND = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.tbD_REC_SEND = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tabDailyTransfer_ECopy = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridEC = New BCCAS.Data.GridView()
        Me.GridViewTextBoxColumn1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn3 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn5 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn6 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabRV_I = New System.Windows.Forms.TabPage()
        Me.gridVIOLATIONS_V_I = New BCCAS.Data.GridView()
        Me.I_DATE_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_SUM_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_SUM_IN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_SUM_ISPOLNEN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_SUM_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_DATE_CRT_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.I_SORT_ORDER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabRV_II = New System.Windows.Forms.TabPage()
        Me.gridVIOLATIONS_V_II = New BCCAS.Data.GridView()
        Me.II_DATE_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_SUM_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_SUM_IN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_SUM_ISPOLNEN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_SUM_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_DATE_CRT_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IV_II_REGNB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IV_II_DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.II_SORT_ORDER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.btnFillNAMEB_OFORM = New System.Windows.Forms.Button()
        Me.tbNAMEB_OFORM = New System.Windows.Forms.TextBox()
        Me.txtR12345 = New System.Windows.Forms.Label()
        Me.cmbVBKSection = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAuthor = New System.Windows.Forms.Button
        Me.gbUK = New System.Windows.Forms.GroupBox()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.mnuQuestionOplataPD = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCurrentBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOtherBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.cntMnuSum = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSum_VALP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSum_VALK = New System.Windows.Forms.ToolStripMenuItem()
        Me.PEREOF_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_MOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS_MOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_DOC_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SIGN_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_PEREOF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_D_SIGN_EQ_D_BEGIN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END_PREV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_MOD_EGRUL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabs.SuspendLayout()
        Me.tabResidentDetails.SuspendLayout()
        Me.tabPartnersDetails.SuspendLayout()
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDogovorDetails.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.tabTranche.SuspendLayout()
        CType(Me.gridTransh, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPerevodInfo.SuspendLayout()
        CType(Me.gridPerevod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPereofInfo.SuspendLayout()
        CType(Me.gridPereof, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRI_6.SuspendLayout()
        Me.tabRI_7_1_2.SuspendLayout()
        Me.tabRI_7_3.SuspendLayout()
        Me.tabRI_8_1_2.SuspendLayout()
        CType(Me.gridGrafVozvr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRI_8_3_4.SuspendLayout()
        Me.tabRI_8_5.SuspendLayout()
        CType(Me.gridZaim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabResidentDetails_9.SuspendLayout()
        Me.tabThirdParty.SuspendLayout()
        CType(Me.gridThirdParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOplataInfo.SuspendLayout()
        CType(Me.gridOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuGrid.SuspendLayout()
        Me.tabPDInfo.SuspendLayout()
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabZadol.SuspendLayout()
        Me.pnlZadolFormula.SuspendLayout()
        CType(Me.gridZadol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDopInfo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabSignatures.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabDailyTransfer.SuspendLayout()
        Me.gbES.SuspendLayout()
        CType(Me.gridES, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDailyTransfer_ECopy.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRV_I.SuspendLayout()
        CType(Me.gridVIOLATIONS_V_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRV_II.SuspendLayout()
        CType(Me.gridVIOLATIONS_V_II, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbUK.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.mnuQuestionOplataPD.SuspendLayout()
        Me.cntMnuSum.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbContractCode
        '
        Me.cmbContractCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbContractCode.DropDownWidth = 650
        Me.cmbContractCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbContractCode.FormattingEnabled = True
        Me.cmbContractCode.Location = New System.Drawing.Point(625, 48)
        Me.cmbContractCode.Name = "cmbContractCode"
        Me.cmbContractCode.Size = New System.Drawing.Size(40, 21)
        Me.cmbContractCode.TabIndex = 6
        '
        'lbUK_Number
        '
        Me.lbUK_Number.AutoSize = True
        Me.lbUK_Number.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbUK_Number.Location = New System.Drawing.Point(3, 48)
        Me.lbUK_Number.Name = "lbUK_Number"
        Me.lbUK_Number.Size = New System.Drawing.Size(332, 18)
        Me.lbUK_Number.TabIndex = 2
        Me.lbUK_Number.Text = "Уникальный номер кредитного договора"
        Me.lbUK_Number.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_UK
        '
        Me.tbN_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_UK.Location = New System.Drawing.Point(341, 48)
        Me.tbN_UK.MaxLength = 8
        Me.tbN_UK.Name = "tbN_UK"
        Me.tbN_UK.Size = New System.Drawing.Size(113, 20)
        Me.tbN_UK.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(457, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "/"
        '
        'tbRegN1
        '
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.Location = New System.Drawing.Point(473, 48)
        Me.tbRegN1.MaxLength = 4
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.Size = New System.Drawing.Size(57, 20)
        Me.tbRegN1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(533, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "/"
        '
        'tbRegN2
        '
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.Location = New System.Drawing.Point(549, 48)
        Me.tbRegN2.MaxLength = 4
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.Size = New System.Drawing.Size(57, 20)
        Me.tbRegN2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(609, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(669, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 18)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "/"
        '
        'cmbPR_RES
        '
        Me.cmbPR_RES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_RES.DropDownWidth = 600
        Me.cmbPR_RES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_RES.FormattingEnabled = True
        Me.cmbPR_RES.Location = New System.Drawing.Point(685, 48)
        Me.cmbPR_RES.Name = "cmbPR_RES"
        Me.cmbPR_RES.Size = New System.Drawing.Size(40, 21)
        Me.cmbPR_RES.TabIndex = 7
        '
        'lbD_UK
        '
        Me.lbD_UK.AutoSize = True
        Me.lbD_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_UK.Location = New System.Drawing.Point(726, 48)
        Me.lbD_UK.Name = "lbD_UK"
        Me.lbD_UK.Size = New System.Drawing.Size(26, 18)
        Me.lbD_UK.TabIndex = 12
        Me.lbD_UK.Text = "от"
        Me.lbD_UK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_UK
        '
        Me.tbD_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_UK.Location = New System.Drawing.Point(758, 48)
        Me.tbD_UK.Name = "tbD_UK"
        Me.tbD_UK.Size = New System.Drawing.Size(103, 20)
        Me.tbD_UK.TabIndex = 8
        '
        'tabs
        '
        Me.tabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabs.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabs.Controls.Add(Me.tabResidentDetails)
        Me.tabs.Controls.Add(Me.tabPartnersDetails)
        Me.tabs.Controls.Add(Me.tabDogovorDetails)
        Me.tabs.Controls.Add(Me.tabTranche)
        Me.tabs.Controls.Add(Me.tabPerevodInfo)
        Me.tabs.Controls.Add(Me.tabPereofInfo)
        Me.tabs.Controls.Add(Me.tabRI_6)
        Me.tabs.Controls.Add(Me.tabRI_7_1_2)
        Me.tabs.Controls.Add(Me.tabRI_7_3)
        Me.tabs.Controls.Add(Me.tabRI_8_1_2)
        Me.tabs.Controls.Add(Me.tabRI_8_3_4)
        Me.tabs.Controls.Add(Me.tabRI_8_5)
        Me.tabs.Controls.Add(Me.tabResidentDetails_9)
        Me.tabs.Controls.Add(Me.tabThirdParty)
        Me.tabs.Controls.Add(Me.tabOplataInfo)
        Me.tabs.Controls.Add(Me.tabPDInfo)
        Me.tabs.Controls.Add(Me.tabZadol)
        Me.tabs.Controls.Add(Me.tabDopInfo)
        Me.tabs.Controls.Add(Me.tabSignatures)
        Me.tabs.Controls.Add(Me.tabDailyTransfer)
        Me.tabs.Controls.Add(Me.tabDailyTransfer_ECopy)
        Me.tabs.Controls.Add(Me.tabRV_I)
        Me.tabs.Controls.Add(Me.tabRV_II)
        Me.tabs.Location = New System.Drawing.Point(7, 46)
        Me.tabs.Multiline = True
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(848, 498)
        Me.tabs.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabs.TabIndex = 14
        Me.tabs.TabStop = False
        '
        'tabResidentDetails
        '
        Me.tabResidentDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabResidentDetails.Controls.Add(Me.btnFillResidentDetails)
        Me.tabResidentDetails.Controls.Add(Me.tbDGR)
        Me.tabResidentDetails.Controls.Add(Me.Label68)
        Me.tabResidentDetails.Controls.Add(Me.tbKPP)
        Me.tabResidentDetails.Controls.Add(Me.Label13)
        Me.tabResidentDetails.Controls.Add(Me.tbINN)
        Me.tabResidentDetails.Controls.Add(Me.Label12)
        Me.tabResidentDetails.Controls.Add(Me.tbOGRN)
        Me.tabResidentDetails.Controls.Add(Me.Label10)
        Me.tabResidentDetails.Controls.Add(Me.tbOffice)
        Me.tabResidentDetails.Controls.Add(Me.Label9)
        Me.tabResidentDetails.Controls.Add(Me.tbKorpus)
        Me.tabResidentDetails.Controls.Add(Me.Label8)
        Me.tabResidentDetails.Controls.Add(Me.tbHouse)
        Me.tabResidentDetails.Controls.Add(Me.Label7)
        Me.tabResidentDetails.Controls.Add(Me.tbStreet)
        Me.tabResidentDetails.Controls.Add(Me.Label6)
        Me.tabResidentDetails.Controls.Add(Me.tbPunkt)
        Me.tabResidentDetails.Controls.Add(Me.Label5)
        Me.tabResidentDetails.Controls.Add(Me.tbCity)
        Me.tabResidentDetails.Controls.Add(Me.Label11)
        Me.tabResidentDetails.Controls.Add(Me.tbRegion)
        Me.tabResidentDetails.Controls.Add(Me.Label14)
        Me.tabResidentDetails.Controls.Add(Me.tbSub)
        Me.tabResidentDetails.Controls.Add(Me.Label15)
        Me.tabResidentDetails.Controls.Add(Me.tbNameR)
        Me.tabResidentDetails.Controls.Add(Me.Label16)
        Me.tabResidentDetails.Location = New System.Drawing.Point(4, 217)
        Me.tabResidentDetails.Name = "tabResidentDetails"
        Me.tabResidentDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResidentDetails.Size = New System.Drawing.Size(840, 277)
        Me.tabResidentDetails.TabIndex = 0
        Me.tabResidentDetails.Text = "1. Сведения о резиденте"
        '
        'btnFillResidentDetails
        '
        Me.btnFillResidentDetails.Location = New System.Drawing.Point(6, 286)
        Me.btnFillResidentDetails.Name = "btnFillResidentDetails"
        Me.btnFillResidentDetails.Size = New System.Drawing.Size(162, 23)
        Me.btnFillResidentDetails.TabIndex = 24
        Me.btnFillResidentDetails.TabStop = False
        Me.btnFillResidentDetails.Text = "Заполнить из справочника"
        Me.btnFillResidentDetails.UseVisualStyleBackColor = True
        '
        'tbDGR
        '
        Me.tbDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR.Location = New System.Drawing.Point(347, 197)
        Me.tbDGR.MaxLength = 10
        Me.tbDGR.Name = "tbDGR"
        Me.tbDGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR.Size = New System.Drawing.Size(104, 20)
        Me.tbDGR.TabIndex = 21
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.Location = New System.Drawing.Point(3, 197)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(338, 20)
        Me.Label68.TabIndex = 65
        Me.Label68.Text = "Дата внесения записи в государственный реестр"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKPP
        '
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(347, 245)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(243, 20)
        Me.tbKPP.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 245)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(338, 20)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "Код причины постановки на учет (КПП)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(347, 221)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(243, 20)
        Me.tbINN.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 221)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(338, 20)
        Me.Label12.TabIndex = 63
        Me.Label12.Text = "Идентификационный номер налогоплательщика (ИНН)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.Location = New System.Drawing.Point(347, 173)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(243, 20)
        Me.tbOGRN.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 173)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(338, 20)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Основной государственный регистрационный номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOffice
        '
        Me.tbOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOffice.Location = New System.Drawing.Point(715, 149)
        Me.tbOffice.MaxLength = 100
        Me.tbOffice.Name = "tbOffice"
        Me.tbOffice.Size = New System.Drawing.Size(116, 20)
        Me.tbOffice.TabIndex = 19
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(596, 149)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 20)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "Офис (квартира)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKorpus
        '
        Me.tbKorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKorpus.Location = New System.Drawing.Point(474, 149)
        Me.tbKorpus.MaxLength = 100
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.Size = New System.Drawing.Size(116, 20)
        Me.tbKorpus.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(347, 149)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 20)
        Me.Label8.TabIndex = 53
        Me.Label8.Text = "Корпус (строение)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbHouse
        '
        Me.tbHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbHouse.Location = New System.Drawing.Point(225, 149)
        Me.tbHouse.MaxLength = 100
        Me.tbHouse.Name = "tbHouse"
        Me.tbHouse.Size = New System.Drawing.Size(116, 20)
        Me.tbHouse.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(216, 20)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Номер дома (владение)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbStreet
        '
        Me.tbStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbStreet.Location = New System.Drawing.Point(225, 125)
        Me.tbStreet.MaxLength = 250
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(606, 20)
        Me.tbStreet.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 20)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPunkt
        '
        Me.tbPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPunkt.Location = New System.Drawing.Point(225, 101)
        Me.tbPunkt.MaxLength = 250
        Me.tbPunkt.Name = "tbPunkt"
        Me.tbPunkt.Size = New System.Drawing.Size(606, 20)
        Me.tbPunkt.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 101)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 20)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Населённый пункт"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCity
        '
        Me.tbCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbCity.Location = New System.Drawing.Point(225, 77)
        Me.tbCity.MaxLength = 250
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(606, 20)
        Me.tbCity.TabIndex = 14
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 77)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(216, 20)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Город"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbRegion
        '
        Me.tbRegion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegion.Location = New System.Drawing.Point(225, 53)
        Me.tbRegion.MaxLength = 250
        Me.tbRegion.Name = "tbRegion"
        Me.tbRegion.Size = New System.Drawing.Size(606, 20)
        Me.tbRegion.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(216, 20)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Район"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSub
        '
        Me.tbSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSub.Location = New System.Drawing.Point(225, 29)
        Me.tbSub.MaxLength = 250
        Me.tbSub.Name = "tbSub"
        Me.tbSub.Size = New System.Drawing.Size(606, 20)
        Me.tbSub.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 29)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(216, 20)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Субъект РФ"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameR
        '
        Me.tbNameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameR.Location = New System.Drawing.Point(225, 5)
        Me.tbNameR.MaxLength = 300
        Me.tbNameR.Name = "tbNameR"
        Me.tbNameR.Size = New System.Drawing.Size(606, 20)
        Me.tbNameR.TabIndex = 11
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(3, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(216, 20)
        Me.Label16.TabIndex = 40
        Me.Label16.Text = "Наименование"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabPartnersDetails
        '
        Me.tabPartnersDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPartnersDetails.Controls.Add(Me.gridPartners)
        Me.tabPartnersDetails.Location = New System.Drawing.Point(4, 217)
        Me.tabPartnersDetails.Name = "tabPartnersDetails"
        Me.tabPartnersDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartnersDetails.Size = New System.Drawing.Size(840, 277)
        Me.tabPartnersDetails.TabIndex = 1
        Me.tabPartnersDetails.Text = "2. Реквизиты нерезидента (нерезидентов)"
        '
        'gridPartners
        '
        Me.gridPartners.AllowUserToAddRows = False
        Me.gridPartners.AllowUserToDeleteRows = False
        Me.gridPartners.AllowUserToOrderColumns = True
        Me.gridPartners.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridPartners.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPartners.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPartners.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPartners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPartners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PARTNER_ID, Me.NAMEP, Me.NAMES, Me.KODS, Me.PRIZ_AFFILIATED})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPartners.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPartners.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridPartners.Legend = Nothing
        Me.gridPartners.Location = New System.Drawing.Point(3, 3)
        Me.gridPartners.Name = "gridPartners"
        Me.gridPartners.ReadOnly = True
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()

    End Sub

End Class
