Imports BCCAS.Data

Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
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
        Me.gridPartners = New GridView()
        Me.PARTNER_ID = New GridViewTextBoxColumn()
        Me.NAMEP = New GridViewTextBoxColumn()
        Me.NAMES = New GridViewTextBoxColumn()
        Me.KODS = New GridViewTextBoxColumn()
        Me.PRIZ_AFFILIATED = New GridViewTextBoxColumn()
        Me.tabDogovorDetails = New System.Windows.Forms.TabPage()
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
        Me.tabPerevodInfo = New System.Windows.Forms.TabPage()
        Me.btnEditPerevod = New System.Windows.Forms.Button()
        Me.btnDownPerevod = New System.Windows.Forms.Button()
        Me.btnUpPerevod = New System.Windows.Forms.Button()
        Me.btnRemovePerevod = New System.Windows.Forms.Button()
        Me.btnAddPerevod = New System.Windows.Forms.Button()
        Me.gridPerevod = New GridView()
        Me.PEREVOD_ID = New GridViewTextBoxColumn()
        Me.REGNB = New GridViewTextBoxColumn()
        Me.D_OFORM_PEREVOD = New GridViewTextBoxColumn()
        Me.D_CLOSE = New GridViewTextBoxColumn()
        Me.O_CLOSE = New GridViewTextBoxColumn()
        Me.UNI_ID = New GridViewTextBoxColumn()
        Me.MIGRATE_SURROGAT = New GridViewTextBoxColumn()
        Me.tabPereofInfo = New System.Windows.Forms.TabPage()
        Me.btnEditPereof = New System.Windows.Forms.Button()
        Me.btnRemovePereof = New System.Windows.Forms.Button()
        Me.btnAddPereof = New System.Windows.Forms.Button()
        Me.gridPereof = New GridView()
        Me.tabRI_6 = New System.Windows.Forms.TabPage()
        Me.tbD_CLOSE_DR = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tabRI_7 = New System.Windows.Forms.TabPage()
        Me.chk7_1 = New System.Windows.Forms.CheckBox()
        Me.cmb7_2 = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tabResidentDetails_8 = New System.Windows.Forms.TabPage()
        Me.cmbP_KODS_Name = New System.Windows.Forms.ComboBox()
        Me.cmbP_KODS = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cmbP_PRIZ_CREDITOR = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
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
        Me.btnEditThirdParty = New System.Windows.Forms.Button()
        Me.btnDownThirdParty = New System.Windows.Forms.Button()
        Me.btnUpThirdParty = New System.Windows.Forms.Button()
        Me.btnRemoveThirdParty = New System.Windows.Forms.Button()
        Me.btnAddThirdParty = New System.Windows.Forms.Button()
        Me.gridThirdParty = New GridView()
        Me.ID = New GridViewTextBoxColumn()
        Me.PS_THIRD_PARTY_ID = New GridViewTextBoxColumn()
        Me.THIRD_PARTY_ID = New GridViewTextBoxColumn()
        Me.NAME_9 = New GridViewTextBoxColumn()
        Me.INN = New GridViewTextBoxColumn()
        Me.KODS_9 = New GridViewTextBoxColumn()
        Me.PRIM_9 = New GridViewTextBoxColumn()
        Me.tabOplataInfo = New System.Windows.Forms.TabPage()
        Me.btnDelAllOplata = New System.Windows.Forms.Button()
        Me.btnSumOplata = New System.Windows.Forms.Button()
        Me.btnEditOplata = New System.Windows.Forms.Button()
        Me.btnRemoveOplata = New System.Windows.Forms.Button()
        Me.btnAddOplata = New System.Windows.Forms.Button()
        Me.gridOplata = New GridView()
        Me.OPLATA_TYPE = New GridViewTextBoxColumn()
        Me.OPL_ID = New GridViewTextBoxColumn()
        Me.D_REFER = New GridViewTextBoxColumn()
        Me.DIRECTION = New GridViewTextBoxColumn()
        Me.KODOP = New GridViewTextBoxColumn()
        Me.VALP = New GridViewTextBoxColumn()
        Me.SUMP = New GridViewTextBoxColumn()
        Me.VALK = New GridViewTextBoxColumn()
        Me.SUMK = New GridViewTextBoxColumn()
        Me.D_OZHID = New GridViewTextBoxColumn()
        Me.OPLATA_VBK_KODS = New GridViewTextBoxColumn()
        Me.KOR = New GridViewTextBoxColumn()
        Me.N_KOR = New GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn1 = New GridViewTextBoxColumn()
        Me.KOD_VAL = New GridViewTextBoxColumn()
        Me.OPLATA_VBK_REGNB = New GridViewTextBoxColumn()
        Me.PRIZ_FIX = New GridViewTextBoxColumn()
        Me.D_AVANS = New GridViewTextBoxColumn()
        Me.TYPE = New GridViewTextBoxColumn()
        Me.TYPE_99010 = New GridViewTextBoxColumn()
        Me.DKOR = New GridViewTextBoxColumn()
        Me.OPL_U_ISB_ID = New GridViewTextBoxColumn()
        Me.PR_CASH = New GridViewTextBoxColumn()
        Me.cntMnuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddOtherBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSum = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabRIII_I = New System.Windows.Forms.TabPage()
        Me.btnDelAllPD = New System.Windows.Forms.Button()
        Me.btnSumPD = New System.Windows.Forms.Button()
        Me.btnEditPD = New System.Windows.Forms.Button()
        Me.btnRemovePD = New System.Windows.Forms.Button()
        Me.btnAddPD = New System.Windows.Forms.Button()
        Me.gridPD = New GridView()
        Me.PD_TYPE = New GridViewTextBoxColumn()
        Me.PD_ID = New GridViewTextBoxColumn()
        Me.N_GTD = New GridViewTextBoxColumn()
        Me.D_DOC = New GridViewTextBoxColumn()
        Me.KODD = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_VALP = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_SUMP = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_SUMP_OZHID = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_VALK = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_SUMK = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_SUMK_OZHID = New GridViewTextBoxColumn()
        Me.PRIZ_POST = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_D_OZHID = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_KOR = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_N_KOR = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_KODS = New GridViewTextBoxColumn()
        Me.PRIM_VBK = New GridViewTextBoxColumn()
        Me.VEKSEL = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_REGNB = New GridViewTextBoxColumn()
        Me.PR_NOT_CALC = New GridViewTextBoxColumn()
        Me.PR_NOT_SALDO = New GridViewTextBoxColumn()
        Me.PR_911 = New GridViewTextBoxColumn()
        Me.PR_134 = New GridViewTextBoxColumn()
        Me.PR_N_RAZDEL_VBK = New GridViewTextBoxColumn()
        Me.PRIM_VBK_GR12 = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_DIRECTION = New GridViewTextBoxColumn()
        Me.SPR_CONFIRM_VBK_DKOR = New GridViewTextBoxColumn()
        Me.III_I_U_ISB_ID = New GridViewTextBoxColumn()
        Me.tabRIII_II = New System.Windows.Forms.TabPage()
        Me.btnDelAll_PD_Dop = New System.Windows.Forms.Button()
        Me.btnSumPD_Dop = New System.Windows.Forms.Button()
        Me.btnEditPD_Dop = New System.Windows.Forms.Button()
        Me.btnRemovePD_Dop = New System.Windows.Forms.Button()
        Me.gridPD_Dop = New GridView()
        Me.II_PD_TYPE = New GridViewTextBoxColumn()
        Me.II_PD_ID = New GridViewTextBoxColumn()
        Me.II_N_GTD = New GridViewTextBoxColumn()
        Me.II_D_DOC = New GridViewTextBoxColumn()
        Me.II_KODD = New GridViewTextBoxColumn()
        Me.II_VALP = New GridViewTextBoxColumn()
        Me.II_SUMP = New GridViewTextBoxColumn()
        Me.II_SUMP_OZHID = New GridViewTextBoxColumn()
        Me.II_VALK = New GridViewTextBoxColumn()
        Me.II_SUMK = New GridViewTextBoxColumn()
        Me.II_SUMK_OZHID = New GridViewTextBoxColumn()
        Me.II_PRIZ_POST = New GridViewTextBoxColumn()
        Me.II_D_OZHID = New GridViewTextBoxColumn()
        Me.II_KOR = New GridViewTextBoxColumn()
        Me.II_N_KOR = New GridViewTextBoxColumn()
        Me.II_KODS = New GridViewTextBoxColumn()
        Me.II_PRIM_VBK = New GridViewTextBoxColumn()
        Me.II_REGNB = New GridViewTextBoxColumn()
        Me.II_PR_NOT_CALC = New GridViewTextBoxColumn()
        Me.II_PR_NOT_SALDO = New GridViewTextBoxColumn()
        Me.II_PR_911 = New GridViewTextBoxColumn()
        Me.II_PR_134 = New GridViewTextBoxColumn()
        Me.II_PR_N_RAZDEL_VBK = New GridViewTextBoxColumn()
        Me.II_PRIM_VBK_GR12 = New GridViewTextBoxColumn()
        Me.II_DIRECTION = New GridViewTextBoxColumn()
        Me.II_DKOR = New GridViewTextBoxColumn()
        Me.III_II_U_ISB_ID = New GridViewTextBoxColumn()
        Me.tabRIV_I = New System.Windows.Forms.TabPage()
        Me.gridVIOLATIONS_IV_I = New GridView()
        Me.I_DATE_VIOLATION = New GridViewTextBoxColumn()
        Me.I_KOD_VAL = New GridViewTextBoxColumn()
        Me.I_SUM_OZHID = New GridViewTextBoxColumn()
        Me.I_SUM_IN = New GridViewTextBoxColumn()
        Me.I_SUM_ISPOLNEN = New GridViewTextBoxColumn()
        Me.I_SUM_VIOLATION = New GridViewTextBoxColumn()
        Me.I_DATE_CRT_VIOLATION = New GridViewTextBoxColumn()
        Me.I_REGNB = New GridViewTextBoxColumn()
        Me.I_DKOR = New GridViewTextBoxColumn()
        Me.I_ID = New GridViewTextBoxColumn()
        Me.I_SORT_ORDER = New GridViewTextBoxColumn()
        Me.tabRIV_II = New System.Windows.Forms.TabPage()
        Me.gridVIOLATIONS_IV_II = New GridView()
        Me.II_DATE_VIOLATION = New GridViewTextBoxColumn()
        Me.II_KOD_VAL = New GridViewTextBoxColumn()
        Me.II_SUM_OZHID = New GridViewTextBoxColumn()
        Me.II_SUM_IN = New GridViewTextBoxColumn()
        Me.II_SUM_VOZV = New GridViewTextBoxColumn()
        Me.II_SUM_ISPOLNEN = New GridViewTextBoxColumn()
        Me.II_SUM_VIOLATION = New GridViewTextBoxColumn()
        Me.II_DATE_CRT_VIOLATION = New GridViewTextBoxColumn()
        Me.IV_II_REGNB = New GridViewTextBoxColumn()
        Me.IV_II_DKOR = New GridViewTextBoxColumn()
        Me.II_ID = New GridViewTextBoxColumn()
        Me.II_SORT_ORDER = New GridViewTextBoxColumn()
        Me.tabSaldo = New System.Windows.Forms.TabPage()
        Me.pnlSaldoFormula = New System.Windows.Forms.Panel()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.lbZadolFormula1 = New System.Windows.Forms.Label()
        Me.lbSaldoFormula = New System.Windows.Forms.Label()
        Me.gridSaldo = New GridView()
        Me.GridViewTextBoxColumn2 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn12 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn13 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn31 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn32 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn33 = New GridViewTextBoxColumn()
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
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkPR_SALDO_PDZ = New System.Windows.Forms.CheckBox()
        Me.chkPR_SALDO = New System.Windows.Forms.CheckBox()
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
        Me.gridES = New GridView()
        Me.DATE_F = New GridViewTextBoxColumn()
        Me.ARJFILENAME = New GridViewTextBoxColumn()
        Me.PR_KVITOK_NAME = New GridViewTextBoxColumn()
        Me.STATUS_CHECK_DESCR = New GridViewTextBoxColumn()
        Me.ND = New GridViewTextBoxColumn()
        Me.FILE_ID = New GridViewTextBoxColumn()
        Me.NPP_ID = New GridViewTextBoxColumn()
        Me.btn4512Rec = New System.Windows.Forms.Button()
        Me.btn4512Clear = New System.Windows.Forms.Button()
        Me.tbPRIM_REC_SEND = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.tbD_REC_SEND = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tabDailyTransfer_ECopy = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.gridEC = New GridView()
        Me.GridViewTextBoxColumn3 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn4 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn5 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn6 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn7 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn8 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn11 = New GridViewTextBoxColumn()
        Me.tab172U = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btnU172CheckInfo = New System.Windows.Forms.Button()
        Me.tbU172D_BEG = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.cmbU172InfoResult = New System.Windows.Forms.ComboBox()
        Me.btnU172Check = New System.Windows.Forms.Button()
        Me.btnU172CreateRequest = New System.Windows.Forms.Button()
        Me.gbU172RequestList = New System.Windows.Forms.GroupBox()
        Me.gridU172Info = New GridView()
        Me.NPP = New GridViewTextBoxColumn()
        Me.INFO_DATE = New GridViewTextBoxColumn()
        Me.INFO_RESULT = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn14 = New GridViewTextBoxColumn()
        Me.U172_ARJFILENAME = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn17 = New GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn18 = New GridViewTextBoxColumn()
        Me.ES_XML_DOP_FILENAME = New GridViewTextBoxColumn()
        Me.cntMnuU172 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRequestDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRequestCreateDocs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRequestViewVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFillNAMEB_OFORM = New System.Windows.Forms.Button()
        Me.tbNAMEB_OFORM = New System.Windows.Forms.TextBox()
        Me.txtR12345 = New System.Windows.Forms.Label()
        Me.cmbVBKSection = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAuthor = New System.Windows.Forms.Button()
        Me.gbUK = New System.Windows.Forms.GroupBox()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.mnuQuestionOplataPD = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCurrentBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOtherBank = New System.Windows.Forms.ToolStripMenuItem()
        Me.cntMnuSum = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSum_VALP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSum_VALK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSepSumOzhid = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSumOzhid_VALP = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSumOzhid_VALK = New System.Windows.Forms.ToolStripMenuItem()
        Me.PEREOF_ID = New GridViewTextBoxColumn()
        Me.MOD_ID = New GridViewTextBoxColumn()
        Me.N_PS_MOD = New GridViewTextBoxColumn()
        Me.D_PS_MOD = New GridViewTextBoxColumn()
        Me.D_PRED_PEREOF = New GridViewTextBoxColumn()
        Me.N_DOC_PEREOF = New GridViewTextBoxColumn()
        Me.D_SIGN_PEREOF = New GridViewTextBoxColumn()
        Me.PRIM = New GridViewTextBoxColumn()
        Me.PRIZ_PEREOF = New GridViewTextBoxColumn()
        Me.PRIZ_D_SIGN_EQ_D_BEGIN = New GridViewTextBoxColumn()
        Me.D_END_PREV = New GridViewTextBoxColumn()
        Me.D_MOD_EGRUL = New GridViewTextBoxColumn()
        Me.tabs.SuspendLayout()
        Me.tabResidentDetails.SuspendLayout()
        Me.tabPartnersDetails.SuspendLayout()
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDogovorDetails.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.tabPerevodInfo.SuspendLayout()
        CType(Me.gridPerevod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPereofInfo.SuspendLayout()
        CType(Me.gridPereof, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRI_6.SuspendLayout()
        Me.tabRI_7.SuspendLayout()
        Me.tabResidentDetails_8.SuspendLayout()
        Me.tabThirdParty.SuspendLayout()
        CType(Me.gridThirdParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOplataInfo.SuspendLayout()
        CType(Me.gridOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuGrid.SuspendLayout()
        Me.tabRIII_I.SuspendLayout()
        CType(Me.gridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRIII_II.SuspendLayout()
        CType(Me.gridPD_Dop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRIV_I.SuspendLayout()
        CType(Me.gridVIOLATIONS_IV_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabRIV_II.SuspendLayout()
        CType(Me.gridVIOLATIONS_IV_II, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSaldo.SuspendLayout()
        Me.pnlSaldoFormula.SuspendLayout()
        CType(Me.gridSaldo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDopInfo.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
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
        Me.tab172U.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.gbU172RequestList.SuspendLayout()
        CType(Me.gridU172Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuU172.SuspendLayout()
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
        Me.cmbContractCode.Location = New System.Drawing.Point(562, 48)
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
        Me.lbUK_Number.Size = New System.Drawing.Size(243, 18)
        Me.lbUK_Number.TabIndex = 2
        Me.lbUK_Number.Text = "Уникальный номер контракта"
        Me.lbUK_Number.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_UK
        '
        Me.tbN_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_UK.Location = New System.Drawing.Point(255, 48)
        Me.tbN_UK.MaxLength = 8
        Me.tbN_UK.Name = "tbN_UK"
        Me.tbN_UK.Size = New System.Drawing.Size(136, 20)
        Me.tbN_UK.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(394, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "/"
        '
        'tbRegN1
        '
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.Location = New System.Drawing.Point(410, 48)
        Me.tbRegN1.MaxLength = 4
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.Size = New System.Drawing.Size(57, 20)
        Me.tbRegN1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(470, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 18)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "/"
        '
        'tbRegN2
        '
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.Location = New System.Drawing.Point(486, 48)
        Me.tbRegN2.MaxLength = 4
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.Size = New System.Drawing.Size(57, 20)
        Me.tbRegN2.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(546, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "/"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(606, 48)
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
        Me.cmbPR_RES.Location = New System.Drawing.Point(622, 48)
        Me.cmbPR_RES.Name = "cmbPR_RES"
        Me.cmbPR_RES.Size = New System.Drawing.Size(40, 21)
        Me.cmbPR_RES.TabIndex = 7
        '
        'lbD_UK
        '
        Me.lbD_UK.AutoSize = True
        Me.lbD_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_UK.Location = New System.Drawing.Point(686, 48)
        Me.lbD_UK.Name = "lbD_UK"
        Me.lbD_UK.Size = New System.Drawing.Size(26, 18)
        Me.lbD_UK.TabIndex = 12
        Me.lbD_UK.Text = "от"
        Me.lbD_UK.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_UK
        '
        Me.tbD_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_UK.Location = New System.Drawing.Point(732, 48)
        Me.tbD_UK.Name = "tbD_UK"
        Me.tbD_UK.Size = New System.Drawing.Size(129, 20)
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
        Me.tabs.Controls.Add(Me.tabPerevodInfo)
        Me.tabs.Controls.Add(Me.tabPereofInfo)
        Me.tabs.Controls.Add(Me.tabRI_6)
        Me.tabs.Controls.Add(Me.tabRI_7)
        Me.tabs.Controls.Add(Me.tabResidentDetails_8)
        Me.tabs.Controls.Add(Me.tabThirdParty)
        Me.tabs.Controls.Add(Me.tabOplataInfo)
        Me.tabs.Controls.Add(Me.tabRIII_I)
        Me.tabs.Controls.Add(Me.tabRIII_II)
        Me.tabs.Controls.Add(Me.tabRIV_I)
        Me.tabs.Controls.Add(Me.tabRIV_II)
        Me.tabs.Controls.Add(Me.tabSaldo)
        Me.tabs.Controls.Add(Me.tabDopInfo)
        Me.tabs.Controls.Add(Me.tabSignatures)
        Me.tabs.Controls.Add(Me.tabDailyTransfer)
        Me.tabs.Controls.Add(Me.tabDailyTransfer_ECopy)
        Me.tabs.Controls.Add(Me.tab172U)
        Me.tabs.Location = New System.Drawing.Point(7, 46)
        Me.tabs.Multiline = True
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(848, 467)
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
        Me.tabResidentDetails.Location = New System.Drawing.Point(4, 193)
        Me.tabResidentDetails.Name = "tabResidentDetails"
        Me.tabResidentDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResidentDetails.Size = New System.Drawing.Size(840, 270)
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
        Me.tabPartnersDetails.Location = New System.Drawing.Point(4, 193)
        Me.tabPartnersDetails.Name = "tabPartnersDetails"
        Me.tabPartnersDetails.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPartnersDetails.Size = New System.Drawing.Size(840, 270)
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
