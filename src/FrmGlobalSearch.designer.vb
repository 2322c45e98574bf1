Imports System.ComponentModel
Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabGlobalSearch = New System.Windows.Forms.TabControl()
        Me.tabResident = New System.Windows.Forms.TabPage()
        Me.cmbNAMER = New System.Windows.Forms.ComboBox()
        Me.btnClearResident = New System.Windows.Forms.Button()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.linkRangeRES_D_LOAD = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorRES_D_LOAD = New System.Windows.Forms.Label()
        Me.btnSelRES_D_LOAD_END = New System.Windows.Forms.Button()
        Me.tbRES_D_LOAD_END = New System.Windows.Forms.TextBox()
        Me.btnSelRES_D_LOAD = New System.Windows.Forms.Button()
        Me.tbRES_D_LOAD = New System.Windows.Forms.TextBox()
        Me.lbRES_D_LOAD = New System.Windows.Forms.Label()
        Me.gbResidents = New System.Windows.Forms.GroupBox()
        Me.GridResidents = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.NAMER_FOR_LIST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER_S = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER_B = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PR_REZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TEL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FAX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.E_MAIL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KIO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OKPOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KSTR_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KSTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DGREG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OGRN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DGR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CHECK321P = New BCCAS.Data.GridViewImageColumn()
        Me.DREG_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NSET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SERVICE_OFFICE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO_OPER1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO_OPER2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PATH_TO_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TELEX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.cntMnuGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.sepMnuGrid = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAuthorization = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbTELEX = New System.Windows.Forms.TextBox()
        Me.lbTELEX = New System.Windows.Forms.Label()
        Me.lbOKPOR = New System.Windows.Forms.Label()
        Me.tbOKPOR = New System.Windows.Forms.TextBox()
        Me.lbInnKppSeparator = New System.Windows.Forms.Label()
        Me.tbKPP = New System.Windows.Forms.TextBox()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.lbINN_KPP = New System.Windows.Forms.Label()
        Me.tbOGRN = New System.Windows.Forms.TextBox()
        Me.lbOGRN = New System.Windows.Forms.Label()
        Me.lbNAMER = New System.Windows.Forms.Label()
        Me.tabDogovor = New System.Windows.Forms.TabPage()
        Me.btnClearDogovor = New System.Windows.Forms.Button()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.linkRangeDOG_D_LOAD = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorDOG_D_LOAD = New System.Windows.Forms.Label()
        Me.btnSelDOG_D_LOAD_END = New System.Windows.Forms.Button()
        Me.tbDOG_D_LOAD_END = New System.Windows.Forms.TextBox()
        Me.btnSelDOG_D_LOAD = New System.Windows.Forms.Button()
        Me.tbDOG_D_LOAD = New System.Windows.Forms.TextBox()
        Me.lbDOG_D_LOAD = New System.Windows.Forms.Label()
        Me.gbDogovor = New System.Windows.Forms.GroupBox()
        Me.GridDogovor = New BCCAS.Data.GridView()
        Me.DOGOVOR_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOGOVOR_PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.DOGOVOR_PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.DOGOVOR_NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEVID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_BEGIN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CHECK_321P = New BCCAS.Data.GridViewImageColumn()
        Me.PRIM_PREDMET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_FIO_OTV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOGOVOR_PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOGOVOR_D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.linkRangeD_END = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorD_END = New System.Windows.Forms.Label()
        Me.btnSelD_END_END = New System.Windows.Forms.Button()
        Me.tbD_END_END = New System.Windows.Forms.TextBox()
        Me.linkRangeD_DOPSOGL = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorD_DOPSOGL = New System.Windows.Forms.Label()
        Me.btnSelD_DOPSOGL_END = New System.Windows.Forms.Button()
        Me.tbD_DOPSOGL_END = New System.Windows.Forms.TextBox()
        Me.linkRangeD_KONTR = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorD_KONTR = New System.Windows.Forms.Label()
        Me.btnSelD_KONTR_END = New System.Windows.Forms.Button()
        Me.tbD_KONTR_END = New System.Windows.Forms.TextBox()
        Me.btnSelD_END = New System.Windows.Forms.Button()
        Me.btnSelD_DOPSOGL = New System.Windows.Forms.Button()
        Me.btnSelD_KONTR = New System.Windows.Forms.Button()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.lbD_END = New System.Windows.Forms.Label()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.lbSUMK = New System.Windows.Forms.Label()
        Me.cmbNAMEV = New System.Windows.Forms.ComboBox()
        Me.cmbKVALK = New System.Windows.Forms.ComboBox()
        Me.lbKVALK = New System.Windows.Forms.Label()
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.lbD_DOPSOGL = New System.Windows.Forms.Label()
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.lbN_DOPSOGL = New System.Windows.Forms.Label()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.lbD_KONTR = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.lbN_KONTR = New System.Windows.Forms.Label()
        Me.tbD_U_ISB_ID = New System.Windows.Forms.TextBox()
        Me.lbD_U_ISB_ID = New System.Windows.Forms.Label()
        Me.tabUK = New System.Windows.Forms.TabPage()
        Me.btnClearPS = New System.Windows.Forms.Button()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.linkRangePS_D_LOAD = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorPS_D_LOAD = New System.Windows.Forms.Label()
        Me.btnSelPS_D_LOAD_END = New System.Windows.Forms.Button()
        Me.tbPS_D_LOAD_END = New System.Windows.Forms.TextBox()
        Me.btnSelPS_D_LOAD = New System.Windows.Forms.Button()
        Me.tbPS_D_LOAD = New System.Windows.Forms.TextBox()
        Me.lbPS_D_LOAD = New System.Windows.Forms.Label()
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.GridUK = New BCCAS.Data.GridView()
        Me.PS_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IS_CONTRACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PS_PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PS_NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB_OFORM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_N_PS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PS_D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn12 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn13 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_CHECK_321P = New BCCAS.Data.GridViewImageColumn()
        Me.D_OFORM_PEREVOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_MOD_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS_MOD_LAST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS_DR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F1_VBK_R7_2_1_PRIZ = New BCCAS.Data.GridViewImageColumn()
        Me.F1_7_2_KOD_DAYS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G1___F2_R8_1_G1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G2___F2_R8_1_G2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G3___F2_R8_1_G3 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R61_G4___F2_R8_1_G4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R62_G1___F2_R8_3_G1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R62_G2___F2_R8_3_G2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R66_INVEST___F2_R9_3_INVEST = New BCCAS.Data.GridViewImageColumn()
        Me.F2_R67_SUM___F2_R9_4_SUM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn15 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_SALDO = New BCCAS.Data.GridViewImageColumn()
        Me.PS_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn18 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_NOT_USE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.linkRangeD_CLOSE = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorD_CLOSE = New System.Windows.Forms.Label()
        Me.btnSelD_CLOSE_END = New System.Windows.Forms.Button()
        Me.tbD_CLOSE_END = New System.Windows.Forms.TextBox()
        Me.btnSelD_CLOSE = New System.Windows.Forms.Button()
        Me.linkRangePS_D_END = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorPS_D_END = New System.Windows.Forms.Label()
        Me.btnSelPS_D_END_END = New System.Windows.Forms.Button()
        Me.tbPS_D_END_END = New System.Windows.Forms.TextBox()
        Me.btnSelPS_D_END = New System.Windows.Forms.Button()
        Me.linkRangePS_D_KONTR = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorPS_D_KONTR = New System.Windows.Forms.Label()
        Me.btnSelPS_D_KONTR_END = New System.Windows.Forms.Button()
        Me.tbPS_D_KONTR_END = New System.Windows.Forms.TextBox()
        Me.btnSelPS_D_KONTR = New System.Windows.Forms.Button()
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox()
        Me.lbD_CLOSE = New System.Windows.Forms.Label()
        Me.tbPS_D_END = New System.Windows.Forms.TextBox()
        Me.lbPS_D_END = New System.Windows.Forms.Label()
        Me.cmbPS_NAMEV = New System.Windows.Forms.ComboBox()
        Me.cmbPS_KVALK = New System.Windows.Forms.ComboBox()
        Me.lbPS_KVALK = New System.Windows.Forms.Label()
        Me.tbPS_D_KONTR = New System.Windows.Forms.TextBox()
        Me.lbPS_D_KONTR = New System.Windows.Forms.Label()
        Me.tbPS_N_KONTR = New System.Windows.Forms.TextBox()
        Me.lbPS_N_KONTR = New System.Windows.Forms.Label()
        Me.tbPR_RES = New System.Windows.Forms.TextBox()
        Me.tbContractCode = New System.Windows.Forms.TextBox()
        Me.tbRegN2 = New System.Windows.Forms.TextBox()
        Me.tbRegN1 = New System.Windows.Forms.TextBox()
        Me.tbN_PS = New System.Windows.Forms.TextBox()
        Me.lbN_PSSeparator_4 = New System.Windows.Forms.Label()
        Me.lbN_PSSeparator_3 = New System.Windows.Forms.Label()
        Me.lbN_PSSeparator_2 = New System.Windows.Forms.Label()
        Me.lbN_PSSeparator_1 = New System.Windows.Forms.Label()
        Me.lbN_PS = New System.Windows.Forms.Label()
        Me.tbPS_U_ISB_ID = New System.Windows.Forms.TextBox()
        Me.lbPS_U_ISB_ID = New System.Windows.Forms.Label()
        Me.tabPD = New System.Windows.Forms.TabPage()
        Me.btnClearPD = New System.Windows.Forms.Button()
        Me.btnFindPD = New System.Windows.Forms.Button()
        Me.linkRangePD_D_LOAD = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorPD_D_LOAD = New System.Windows.Forms.Label()
        Me.btnSelPD_D_LOAD_END = New System.Windows.Forms.Button()
        Me.tbPD_D_LOAD_END = New System.Windows.Forms.TextBox()
        Me.btnSelPD_D_LOAD = New System.Windows.Forms.Button()
        Me.tbPD_D_LOAD = New System.Windows.Forms.TextBox()
        Me.lbPD_D_LOAD = New System.Windows.Forms.Label()
        Me.gbPD = New System.Windows.Forms.GroupBox()
        Me.GridPD = New BCCAS.Data.GridView()
        Me.linkRangeD_DOC = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorD_DOC = New System.Windows.Forms.Label()
        Me.btnSelD_DOC_END = New System.Windows.Forms.Button()
        Me.tbD_DOC_END = New System.Windows.Forms.TextBox()
        Me.btnSelD_DOC = New System.Windows.Forms.Button()
        Me.tbKODD = New System.Windows.Forms.TextBox()
        Me.lbKODD = New System.Windows.Forms.Label()
        Me.tbPD_SUM = New System.Windows.Forms.TextBox()
        Me.lbPD_SUM = New System.Windows.Forms.Label()
        Me.cmbPD_NAMEV = New System.Windows.Forms.ComboBox()
        Me.cmbPD_VAL = New System.Windows.Forms.ComboBox()
        Me.lbPD_VAL = New System.Windows.Forms.Label()
        Me.tbD_DOC = New System.Windows.Forms.TextBox()
        Me.lbD_DOC = New System.Windows.Forms.Label()
        Me.tbN_GTD = New System.Windows.Forms.TextBox()
        Me.lbN_GTD = New System.Windows.Forms.Label()
        Me.tbPD_U_ISB_ID = New System.Windows.Forms.TextBox()
        Me.lbPD_U_ISB_ID = New System.Windows.Forms.Label()
        Me.tabOplata = New System.Windows.Forms.TabPage()
        Me.btnClearOplata = New System.Windows.Forms.Button()
        Me.btnFindOplata = New System.Windows.Forms.Button()
        Me.gbOplata = New System.Windows.Forms.GroupBox()
        Me.GridOplata = New BCCAS.Data.GridView()
        Me.OPL_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.OPL_PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.OPL_NAMER_FOR_LIST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn28 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn29 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_99010 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn32 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PLAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PLAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn33 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn34 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn35 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn36 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn37 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn38 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn39 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn40 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn41 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_OUT = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_BCARD = New BCCAS.Data.GridViewImageColumn()
        Me.FIO_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn42 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn45 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn46 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.linkRangeOPL_D_LOAD = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorOPL_D_LOAD = New System.Windows.Forms.Label()
        Me.btnSelOPL_D_LOAD_END = New System.Windows.Forms.Button()
        Me.tbOPL_D_LOAD_END = New System.Windows.Forms.TextBox()
        Me.btnSelOPL_D_LOAD = New System.Windows.Forms.Button()
        Me.tbOPL_D_LOAD = New System.Windows.Forms.TextBox()
        Me.lbOPL_D_LOAD = New System.Windows.Forms.Label()
        Me.linkRangeD_REFER = New System.Windows.Forms.LinkLabel()
        Me.lbSeparatorD_REFER = New System.Windows.Forms.Label()
        Me.btnSelD_REFER_END = New System.Windows.Forms.Button()
        Me.tbD_REFER_END = New System.Windows.Forms.TextBox()
        Me.btnSelD_REFER = New System.Windows.Forms.Button()
        Me.tbKODOP = New System.Windows.Forms.TextBox()
        Me.lbKODOP = New System.Windows.Forms.Label()
        Me.tbOPL_SUM = New System.Windows.Forms.TextBox()
        Me.lbOPL_SUM = New System.Windows.Forms.Label()
        Me.cmbOPL_NAMEV = New System.Windows.Forms.ComboBox()
        Me.cmbOPL_VAL = New System.Windows.Forms.ComboBox()
        Me.lbOPL_VAL = New System.Windows.Forms.Label()
        Me.tbD_REFER = New System.Windows.Forms.TextBox()
        Me.lbD_REFER = New System.Windows.Forms.Label()
        Me.tbOPL_U_ISB_ID = New System.Windows.Forms.TextBox()
        Me.lbOPL_U_ISB_ID = New System.Windows.Forms.Label()
        Me.lbGroups = New System.Windows.Forms.Label()
        Me.lbResidents = New System.Windows.Forms.Label()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnShowDoc = New System.Windows.Forms.Button()
        Me.btnResidentFindInCmb = New System.Windows.Forms.Button()
        Me.btnResidentClear = New System.Windows.Forms.Button()
        Me.btnResidentCurrent = New System.Windows.Forms.Button()
        Me.ttSearch = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbPD_SPR_GUID = New System.Windows.Forms.TextBox()
        Me.lbPD_SPR_GUID = New System.Windows.Forms.Label()
        Me.PD_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PD_PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PD_NAMER_FOR_LIST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138_TEXT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn5 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn6 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn11 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn19 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn20 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn21 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn22 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn23 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_POST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewImageColumn()
        Me.D_SPR_PREV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_IZM_FOR_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_N_RAZDEL_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_CALC = New BCCAS.Data.GridViewImageColumn()
        Me.PR_NOT_SALDO = New BCCAS.Data.GridViewImageColumn()
        Me.PRIM_VBK_GR12 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_LOAD_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR_GTD = New BCCAS.Data.GridViewImageColumn()
        Me.N_KOR_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn24 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KONTR_SROK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_911 = New BCCAS.Data.GridViewImageColumn()
        Me.PR_134 = New BCCAS.Data.GridViewImageColumn()
        Me.PR_PDT = New BCCAS.Data.GridViewImageColumn()
        Me.PR_PERERAB = New BCCAS.Data.GridViewImageColumn()
        Me.D_VVOZ_TOV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_TAX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_TAX = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_STAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn47 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_SPR_GUID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UNLOAD_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabGlobalSearch.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.gbResidents.SuspendLayout()
        CType(Me.GridResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntMnuGrid.SuspendLayout()
        Me.tabDogovor.SuspendLayout()
        Me.gbDogovor.SuspendLayout()
        CType(Me.GridDogovor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabUK.SuspendLayout()
        Me.gbPS.SuspendLayout()
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPD.SuspendLayout()
        Me.gbPD.SuspendLayout()
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOplata.SuspendLayout()
        Me.gbOplata.SuspendLayout()
        CType(Me.GridOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabGlobalSearch
        '
        Me.tabGlobalSearch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabGlobalSearch.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabGlobalSearch.Controls.Add(Me.tabResident)
        Me.tabGlobalSearch.Controls.Add(Me.tabDogovor)
        Me.tabGlobalSearch.Controls.Add(Me.tabUK)
        Me.tabGlobalSearch.Controls.Add(Me.tabPD)
        Me.tabGlobalSearch.Controls.Add(Me.tabOplata)
        Me.tabGlobalSearch.Location = New System.Drawing.Point(6, 76)
        Me.tabGlobalSearch.Name = "tabGlobalSearch"
        Me.tabGlobalSearch.SelectedIndex = 0
        Me.tabGlobalSearch.Size = New System.Drawing.Size(879, 486)
        Me.tabGlobalSearch.TabIndex = 3
        Me.tabGlobalSearch.TabStop = False
        '
        'tabResident
        '
        Me.tabResident.BackColor = System.Drawing.SystemColors.Control
        Me.tabResident.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabResident.Controls.Add(Me.cmbNAMER)
        Me.tabResident.Controls.Add(Me.btnClearResident)
        Me.tabResident.Controls.Add(Me.btnFindResident)
        Me.tabResident.Controls.Add(Me.linkRangeRES_D_LOAD)
        Me.tabResident.Controls.Add(Me.lbSeparatorRES_D_LOAD)
        Me.tabResident.Controls.Add(Me.btnSelRES_D_LOAD_END)
        Me.tabResident.Controls.Add(Me.tbRES_D_LOAD_END)
        Me.tabResident.Controls.Add(Me.btnSelRES_D_LOAD)
        Me.tabResident.Controls.Add(Me.tbRES_D_LOAD)
        Me.tabResident.Controls.Add(Me.lbRES_D_LOAD)
        Me.tabResident.Controls.Add(Me.gbResidents)
        Me.tabResident.Controls.Add(Me.tbTELEX)
        Me.tabResident.Controls.Add(Me.lbTELEX)
        Me.tabResident.Controls.Add(Me.lbOKPOR)
        Me.tabResident.Controls.Add(Me.tbOKPOR)
        Me.tabResident.Controls.Add(Me.lbInnKppSeparator)
        Me.tabResident.Controls.Add(Me.tbKPP)
        Me.tabResident.Controls.Add(Me.tbINN)
        Me.tabResident.Controls.Add(Me.lbINN_KPP)
        Me.tabResident.Controls.Add(Me.tbOGRN)
        Me.tabResident.Controls.Add(Me.lbOGRN)
        Me.tabResident.Controls.Add(Me.lbNAMER)
        Me.tabResident.Location = New System.Drawing.Point(4, 25)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident.Size = New System.Drawing.Size(871, 457)
        Me.tabResident.TabIndex = 0
        Me.tabResident.Text = "Клиент Банка"
        '
        'cmbNAMER
        '
        Me.cmbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNAMER.FormattingEnabled = True
        Me.cmbNAMER.Location = New System.Drawing.Point(188, 55)
        Me.cmbNAMER.Name = "cmbNAMER"
        Me.cmbNAMER.Size = New System.Drawing.Size(675, 21)
        Me.cmbNAMER.TabIndex = 4
        '
        'btnClearResident
        '
        Me.btnClearResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearResident.Location = New System.Drawing.Point(789, 133)
        Me.btnClearResident.Name = "btnClearResident"
        Me.btnClearResident.Size = New System.Drawing.Size(75, 23)
        Me.btnClearResident.TabIndex = 10
        Me.btnClearResident.TabStop = False
        Me.btnClearResident.Text = "Очистить"
        Me.btnClearResident.UseVisualStyleBackColor = True
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Location = New System.Drawing.Point(708, 133)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(75, 23)
        Me.btnFindResident.TabIndex = 9
        Me.btnFindResident.Text = "Найти"
        Me.btnFindResident.UseVisualStyleBackColor = True
        '
        'linkRangeRES_D_LOAD
        '
        Me.linkRangeRES_D_LOAD.AutoSize = True
        Me.linkRangeRES_D_LOAD.Location = New System.Drawing.Point(323, 35)
        Me.linkRangeRES_D_LOAD.Name = "linkRangeRES_D_LOAD"
        Me.linkRangeRES_D_LOAD.Size = New System.Drawing.Size(98, 13)
        Me.linkRangeRES_D_LOAD.TabIndex = 37
        Me.linkRangeRES_D_LOAD.TabStop = True
        Me.linkRangeRES_D_LOAD.Text = "указать диапазон"
        '
        'lbSeparatorRES_D_LOAD
        '
        Me.lbSeparatorRES_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorRES_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorRES_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorRES_D_LOAD.Location = New System.Drawing.Point(323, 31)
        Me.lbSeparatorRES_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorRES_D_LOAD.Name = "lbSeparatorRES_D_LOAD"
        Me.lbSeparatorRES_D_LOAD.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorRES_D_LOAD.TabIndex = 36
        Me.lbSeparatorRES_D_LOAD.Text = "—"
        Me.lbSeparatorRES_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorRES_D_LOAD.Visible = False
        '
        'btnSelRES_D_LOAD_END
        '
        Me.btnSelRES_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelRES_D_LOAD_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelRES_D_LOAD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelRES_D_LOAD_END.Location = New System.Drawing.Point(463, 30)
        Me.btnSelRES_D_LOAD_END.Name = "btnSelRES_D_LOAD_END"
        Me.btnSelRES_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelRES_D_LOAD_END.TabIndex = 34
        Me.btnSelRES_D_LOAD_END.TabStop = False
        Me.btnSelRES_D_LOAD_END.Visible = False
        '
        'tbRES_D_LOAD_END
        '
        Me.tbRES_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRES_D_LOAD_END.ForeColor = System.Drawing.Color.Black
        Me.tbRES_D_LOAD_END.Location = New System.Drawing.Point(357, 31)
        Me.tbRES_D_LOAD_END.MaxLength = 10
        Me.tbRES_D_LOAD_END.Name = "tbRES_D_LOAD_END"
        Me.tbRES_D_LOAD_END.Size = New System.Drawing.Size(100, 20)
        Me.tbRES_D_LOAD_END.TabIndex = 3
        Me.tbRES_D_LOAD_END.Visible = False
        '
        'btnSelRES_D_LOAD
        '
        Me.btnSelRES_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelRES_D_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelRES_D_LOAD.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelRES_D_LOAD.Location = New System.Drawing.Point(294, 30)
        Me.btnSelRES_D_LOAD.Name = "btnSelRES_D_LOAD"
        Me.btnSelRES_D_LOAD.Size = New System.Drawing.Size(23, 22)
        Me.btnSelRES_D_LOAD.TabIndex = 32
        Me.btnSelRES_D_LOAD.TabStop = False
        '
        'tbRES_D_LOAD
        '
        Me.tbRES_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRES_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.tbRES_D_LOAD.Location = New System.Drawing.Point(188, 31)
        Me.tbRES_D_LOAD.MaxLength = 10
        Me.tbRES_D_LOAD.Name = "tbRES_D_LOAD"
        Me.tbRES_D_LOAD.Size = New System.Drawing.Size(100, 20)
        Me.tbRES_D_LOAD.TabIndex = 2
        '
        'lbRES_D_LOAD
        '
        Me.lbRES_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbRES_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbRES_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbRES_D_LOAD.Location = New System.Drawing.Point(6, 31)
        Me.lbRES_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbRES_D_LOAD.Name = "lbRES_D_LOAD"
        Me.lbRES_D_LOAD.Size = New System.Drawing.Size(176, 20)
        Me.lbRES_D_LOAD.TabIndex = 35
        Me.lbRES_D_LOAD.Text = "Дата загрузки из АБС"
        Me.lbRES_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbResidents
        '
        Me.gbResidents.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbResidents.Controls.Add(Me.GridResidents)
        Me.gbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbResidents.Location = New System.Drawing.Point(2, 156)
        Me.gbResidents.Name = "gbResidents"
        Me.gbResidents.Size = New System.Drawing.Size(865, 297)
        Me.gbResidents.TabIndex = 16
        Me.gbResidents.TabStop = False
        Me.gbResidents.Text = "Список соответствующих Клиентов Банка"
        '
        'GridResidents
        '
        Me.GridResidents.AllowUserToAddRows = False
        Me.GridResidents.AllowUserToDeleteRows = False
        Me.GridResidents.AllowUserToOrderColumns = True
        Me.GridResidents.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridResidents.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridResidents.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridResidents.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridResidents.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridResidents.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridResidents.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridResidents.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.NAMER_FOR_LIST, Me.NAMER, Me.NAMER_S, Me.NAMER_B, Me.TYPE, Me.PR_REZ, Me.INN, Me.KPP, Me.TEL, Me.FAX, Me.E_MAIL, Me.KIO, Me.OKPOR, Me.KSTR_NAME, Me.KSTR, Me.DGREG, Me.OGRN, Me.DGR, Me.CHECK321P, Me.DREG_BANK, Me.NSET, Me.SERVICE_OFFICE, Me.FIO_OPER1, Me.FIO_OPER2, Me.PRIM, Me.PATH_TO_SELNEZO, Me.GridViewTextBoxColumn1, Me.TELEX})
        Me.GridResidents.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridResidents.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridResidents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridResidents.Legend = Nothing
        Me.GridResidents.Location = New System.Drawing.Point(3, 16)
        Me.GridResidents.Name = "GridResidents"
        Me.GridResidents.ReadOnly = True
        Me.GridResidents.RowHeadersVisible = False
        Me.GridResidents.RowHeadersWidth = 45
        Me.GridResidents.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridResidents.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridResidents.RowTemplate.Height = 19
        Me.GridResidents.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridResidents.Size = New System.Drawing.Size(859, 278)
        Me.GridResidents.TabIndex = 12
        Me.GridResidents.TabStop = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RESIDENT_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.NullValue = "System.Drawing.Bitmap"
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle6
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'PR_LOAD
        '
        Me.PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_LOAD.ColumnHeaderVisible = False
        Me.PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle7
        Me.PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'NAMER_FOR_LIST
        '
        Me.NAMER_FOR_LIST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_FOR_LIST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_FOR_LIST.DataPropertyName = "NAMER_FOR_LIST"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_FOR_LIST.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAMER_FOR_LIST.HeaderText = "Наименование"
        Me.NAMER_FOR_LIST.Name = "NAMER_FOR_LIST"
        Me.NAMER_FOR_LIST.ReadOnly = True
        Me.NAMER_FOR_LIST.Width = 240
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMER.HeaderText = "Полное наименование"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAMER.Visible = False
        Me.NAMER.Width = 355
        '
        'NAMER_S
        '
        Me.NAMER_S.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_S.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_S.DataPropertyName = "NAMER_S"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_S.DefaultCellStyle = DataGridViewCellStyle10
        Me.NAMER_S.HeaderText = "Сокращенное наименование"
        Me.NAMER_S.Name = "NAMER_S"
        Me.NAMER_S.ReadOnly = True
        Me.NAMER_S.Visible = False
        Me.NAMER_S.Width = 240
        '
        'NAMER_B
        '
        Me.NAMER_B.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_B.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_B.DataPropertyName = "NAMER_B"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_B.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAMER_B.HeaderText = "Фирменное наименование"
        Me.NAMER_B.Name = "NAMER_B"
        Me.NAMER_B.ReadOnly = True
        Me.NAMER_B.Visible = False
        Me.NAMER_B.Width = 240
        '
        'TYPE
        '
        Me.TYPE.DataPropertyName = "NAME_TYPE"
        Me.TYPE.HeaderText = "Тип клиента"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Width = 220
        '
        'PR_REZ
        '
        Me.PR_REZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_REZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_REZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_REZ.DataPropertyName = "NAME_PR_REZ"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_REZ.DefaultCellStyle = DataGridViewCellStyle12
        Me.PR_REZ.HeaderText = "Статус"
        Me.PR_REZ.Name = "PR_REZ"
        Me.PR_REZ.ReadOnly = True
        Me.PR_REZ.Width = 79
        '
        'INN
        '
        Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.DefaultCellStyle = DataGridViewCellStyle13
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Width = 94
        '
        'KPP
        '
        Me.KPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KPP.DataPropertyName = "KPP"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KPP.DefaultCellStyle = DataGridViewCellStyle14
        Me.KPP.HeaderText = "КПП"
        Me.KPP.Name = "KPP"
        Me.KPP.ReadOnly = True
        Me.KPP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KPP.Width = 77
        '
        'TEL
        '
        Me.TEL.DataPropertyName = "TEL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TEL.DefaultCellStyle = DataGridViewCellStyle15
        Me.TEL.HeaderText = "Телефон"
        Me.TEL.Name = "TEL"
        Me.TEL.ReadOnly = True
        Me.TEL.Width = 130
        '
        'FAX
        '
        Me.FAX.DataPropertyName = "FAX"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FAX.DefaultCellStyle = DataGridViewCellStyle16
        Me.FAX.HeaderText = "Факс"
        Me.FAX.Name = "FAX"
        Me.FAX.ReadOnly = True
        Me.FAX.Visible = False
        Me.FAX.Width = 130
        '
        'E_MAIL
        '
        Me.E_MAIL.DataPropertyName = "E_MAIL"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.E_MAIL.DefaultCellStyle = DataGridViewCellStyle17
        Me.E_MAIL.HeaderText = "Электронная почта"
        Me.E_MAIL.Name = "E_MAIL"
        Me.E_MAIL.ReadOnly = True
        Me.E_MAIL.Width = 160
        '
        'KIO
        '
        Me.KIO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KIO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KIO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KIO.DataPropertyName = "KIO"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KIO.DefaultCellStyle = DataGridViewCellStyle18
        Me.KIO.HeaderText = "КИО"
        Me.KIO.Name = "KIO"
        Me.KIO.ReadOnly = True
        Me.KIO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KIO.Width = 55
        '
        'OKPOR
        '
        Me.OKPOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OKPOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OKPOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OKPOR.DataPropertyName = "OKPOR"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub
End Class
