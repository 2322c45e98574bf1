Partial Class FrmMDI_OPLATA
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator6 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMDI_OPLATA))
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDublicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSort = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNoIdentification = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterOtherDocument = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCurrentContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCurrentContractNpp = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterUKOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCurrentUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractTypeOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_12349 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_56 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterContractType_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterDirectionIN = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterDirectionOUT = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTotalSum = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerOplata = New System.Windows.Forms.SplitContainer()
        Me.GridOplata = New BCCAS.Data.GridView()
        Me.pictureTotalSum = New System.Windows.Forms.PictureBox()
        Me.txtTotalSum = New System.Windows.Forms.Label()
        Me.GridTotalSum = New BCCAS.Data.GridView()
        Me.TOTAL_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALP_SUM_TOTAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALP_SUM_IN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALP_SUM_OUT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALP_SUM_DELTA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK_SUM_TOTAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK_SUM_IN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK_SUM_OUT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK_SUM_DELTA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE_99010 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_USLUG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F402_KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PLAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PLAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KKURS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewImageColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_REASON_KOR_DESC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.THIRD_PARTY_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.THIRD_PARTY_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_FIX = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_BCARD = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_OUT = New BCCAS.Data.GridViewImageColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZARUBEZH_SCHET_N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER_FIRST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION_FIRST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP_FIRST = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_KODS_DOLG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_INN_DOLG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.BUILD_NAME_USLUG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM_USLUG = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FIO_OPER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PLAT_GUID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_VAL_PROD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VAL_PROD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_NOT_BANK_UK = New BCCAS.Data.GridViewImageColumn()
        Me.REGNB_NOT_BANK_UK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SCHET_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CASH = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CASH_SCHET_KASSA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CASH_PRIZ_OUT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CASH_IMPORT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.DocumentsContextMenuFilter.SuspendLayout()
        CType(Me.SplitContainerOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerOplata.Panel1.SuspendLayout()
        Me.SplitContainerOplata.Panel2.SuspendLayout()
        Me.SplitContainerOplata.SuspendLayout()
        CType(Me.GridOplata, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureTotalSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTotalSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "menuSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(394, 6)
        '
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "menuSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(394, 6)
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "menuSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(394, 6)
        '
        'menuSeparator3
        '
        menuSeparator3.Name = "menuSeparator3"
        menuSeparator3.Size = New System.Drawing.Size(394, 6)
        '
        'menuSeparator5
        '
        menuSeparator5.Name = "menuSeparator5"
        menuSeparator5.Size = New System.Drawing.Size(394, 6)
        '
        'ToolStripSeparator7
        '
        ToolStripSeparator7.Name = "menuSeparator7"
        ToolStripSeparator7.Size = New System.Drawing.Size(394, 6)
        '
        'ToolStripSeparator8
        '
        ToolStripSeparator8.Name = "menuMassSeparator1"
        ToolStripSeparator8.Size = New System.Drawing.Size(232, 6)
        '
        'ToolStripSeparator9
        '
        ToolStripSeparator9.Name = "menuMassSeparator2"
        ToolStripSeparator9.Size = New System.Drawing.Size(232, 6)
        '
        'menuSeparator6
        '
        menuSeparator6.Name = "menuSeparator6"
        menuSeparator6.Size = New System.Drawing.Size(394, 6)
        '
        'ToolStripSeparator3
        '
        ToolStripSeparator3.Name = "menuFilterSeparator1"
        ToolStripSeparator3.Size = New System.Drawing.Size(282, 6)
        '
        'ToolStripSeparator5
        '
        ToolStripSeparator5.Name = "menuFilterSeparator4"
        ToolStripSeparator5.Size = New System.Drawing.Size(282, 6)
        '
        'ToolStripSeparator6
        '
        ToolStripSeparator6.Name = "menuFilterSeparator5"
        ToolStripSeparator6.Size = New System.Drawing.Size(282, 6)
        '
        'ToolStripSeparator11
        '
        ToolStripSeparator11.Name = "menuFilterSeparator2"
        ToolStripSeparator11.Size = New System.Drawing.Size(282, 6)
        '
        'ToolStripSeparator10
        '
        ToolStripSeparator10.Name = "menuFilterContractTypeOptionsSeparator1"
        ToolStripSeparator10.Size = New System.Drawing.Size(125, 6)
        '
        'ToolStripSeparator12
        '
        ToolStripSeparator12.Name = "menuFilterSeparator3"
        ToolStripSeparator12.Size = New System.Drawing.Size(282, 6)
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, ToolStripSeparator1, Me.menuDublicate, ToolStripSeparator2, Me.menuLock, Me.menuAuthorisation, menuSeparator3, Me.menuMass, ToolStripSeparator4, Me.menuCopyValue, Me.menuSearch, menuSeparator5, Me.menuSort, menuSeparator6, Me.menuFilter, Me.menuTotalSum, ToolStripSeparator7, Me.menuLog})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(398, 332)
        '
        'menuAdd
        '
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(397, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'menuEdit
        '
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(397, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(397, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'menuDublicate
        '
        Me.menuDublicate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuDublicate.Name = "menuDublicate"
        Me.menuDublicate.Size = New System.Drawing.Size(397, 22)
        Me.menuDublicate.Text = "Дублировать"
        '
        'menuLock
        '
        Me.menuLock.Name = "menuLock"
        Me.menuLock.Size = New System.Drawing.Size(397, 22)
        Me.menuLock.Text = "Открыть/закрыть для редактирования"
        '
        'menuAuthorisation
        '
        Me.menuAuthorisation.Name = "menuAuthorisation"
        Me.menuAuthorisation.Size = New System.Drawing.Size(397, 22)
        Me.menuAuthorisation.Text = "Авторизовать/отменить"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, ToolStripSeparator8, Me.menuMassUnlock, Me.menuMassLock, ToolStripSeparator9, Me.menuMassAuthorisation, Me.menuMassUnauthorisation})
        Me.menuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(397, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'menuMassUnlock
        '
        Me.menuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.menuMassUnlock.Name = "menuMassUnlock"
        Me.menuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassUnlock.Text = "Открыть для редактирования"
        '
        'menuMassLock
        '
        Me.menuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.menuMassLock.Name = "menuMassLock"
        Me.menuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.menuMassLock.Text = "Закрыть для редактирования"
        '
        'menuMassAuthorisation
        '
        Me.menuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.menuMassAuthorisation.Name = "menuMassAuthorisation"
        Me.menuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.menuMassAuthorisation.Text = "Авторизовать"
        '
        'menuMassUnauthorisation
        '
        Me.menuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.menuMassUnauthorisation.Name = "menuMassUnauthorisation"
        Me.menuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.menuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'menuCopyValue
        '
        Me.menuCopyValue.Name = "menuCopyValue"
        Me.menuCopyValue.Size = New System.Drawing.Size(397, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(397, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'menuSort
        '
        Me.menuSort.Name = "menuSort"
        Me.menuSort.Size = New System.Drawing.Size(397, 22)
        Me.menuSort.Text = "Упорядочить платежи в календарной последовательности"
        '
        'menuFilter
        '
        Me.menuFilter.DropDown = Me.DocumentsContextMenuFilter
        Me.menuFilter.Name = "menuFilter"
        Me.menuFilter.Size = New System.Drawing.Size(397, 22)
        Me.menuFilter.Text = "Фильтр"
        '
        'DocumentsContextMenuFilter
        '
        Me.DocumentsContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, ToolStripSeparator3, Me.menuFilterNoIdentification, Me.menuFilterOtherDocument, Me.menuFilterContractOptions, Me.menuFilterUKOptions, ToolStripSeparator11, Me.menuFilterContractTypeOptions, ToolStripSeparator12, Me.menuFilterDirectionIN, Me.menuFilterDirectionOUT, ToolStripSeparator5, Me.menuFilterNoAuthorise, ToolStripSeparator6, Me.menuFilterAdvanced})
        Me.DocumentsContextMenuFilter.Name = "ContextMenuFilter"
        Me.DocumentsContextMenuFilter.OwnerItem = Me.menuFilter
        Me.DocumentsContextMenuFilter.Size = New System.Drawing.Size(286, 254)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterAll.Text = "Все платежи"
        '
        'menuFilterNoIdentification
        '
        Me.menuFilterNoIdentification.Name = "menuFilterNoIdentification"
        Me.menuFilterNoIdentification.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterNoIdentification.Text = "Платежи без идентификации"
        '
        'menuFilterOtherDocument
        '
        Me.menuFilterOtherDocument.Name = "menuFilterOtherDocument"
        Me.menuFilterOtherDocument.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterOtherDocument.Text = "Платежи по иным документам"
        '
        'menuFilterContractOptions
        '
        Me.menuFilterContractOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterContract, Me.menuFilterCurrentContract, Me.menuFilterCurrentContractNpp})
        Me.menuFilterContractOptions.Name = "menuFilterContractOptions"
        Me.menuFilterContractOptions.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterContractOptions.Text = "Платежи по контрактам (договорам)"
        '
        'menuFilterContract
        '
        Me.menuFilterContract.Name = "menuFilterContract"
        Me.menuFilterContract.Size = New System.Drawing.Size(412, 22)
        Me.menuFilterContract.Text = "все"
        '
        'menuFilterCurrentContract
        '
        Me.menuFilterCurrentContract.Name = "menuFilterCurrentContract"
        Me.menuFilterCurrentContract.Size = New System.Drawing.Size(412, 22)
        Me.menuFilterCurrentContract.Text = "по текущему контракту (договору) и всем доп. соглашениям"
        '
        'menuFilterCurrentContractNpp
        '
        Me.menuFilterCurrentContractNpp.Name = "menuFilterCurrentContractNpp"
        Me.menuFilterCurrentContractNpp.Size = New System.Drawing.Size(412, 22)
        Me.menuFilterCurrentContractNpp.Text = "по текущему контракту (договору) / доп. соглашению"
        '
        'menuFilterUKOptions
        '
        Me.menuFilterUKOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterUK, Me.menuFilterCurrentUK})
        Me.menuFilterUKOptions.Name = "menuFilterUKOptions"
        Me.menuFilterUKOptions.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterUKOptions.Text = "Платежи по УК"
        '
        'menuFilterUK
        '
        Me.menuFilterUK.Name = "menuFilterUK"
        Me.menuFilterUK.Size = New System.Drawing.Size(163, 22)
        Me.menuFilterUK.Text = "все"
        '
        'menuFilterCurrentUK
        '
        Me.menuFilterCurrentUK.Name = "menuFilterCurrentUK"
        Me.menuFilterCurrentUK.Size = New System.Drawing.Size(163, 22)
        Me.menuFilterCurrentUK.Text = "по текущему УК"
        '
        'menuFilterContractTypeOptions
        '
        Me.menuFilterContractTypeOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterContractType_12349, Me.menuFilterContractType_56, ToolStripSeparator10, Me.menuFilterContractType_1, Me.menuFilterContractType_2, Me.menuFilterContractType_3, Me.menuFilterContractType_4, Me.menuFilterContractType_5, Me.menuFilterContractType_6, Me.menuFilterContractType_9})
        Me.menuFilterContractTypeOptions.Name = "menuFilterContractTypeOptions"
        Me.menuFilterContractTypeOptions.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterContractTypeOptions.Text = "Код вида контракта (договора)"
        '
        'menuFilterContractType_12349
        '
        Me.menuFilterContractType_12349.Name = "menuFilterContractType_12349"
        Me.menuFilterContractType_12349.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_12349.Text = "1, 2, 3, 4, 9"
        '
        'menuFilterContractType_56
        '
        Me.menuFilterContractType_56.Name = "menuFilterContractType_56"
        Me.menuFilterContractType_56.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_56.Text = "5, 6"
        '
        'menuFilterContractType_1
        '
        Me.menuFilterContractType_1.Name = "menuFilterContractType_1"
        Me.menuFilterContractType_1.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_1.Text = "1"
        '
        'menuFilterContractType_2
        '
        Me.menuFilterContractType_2.Name = "menuFilterContractType_2"
        Me.menuFilterContractType_2.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_2.Text = "2"
        '
        'menuFilterContractType_3
        '
        Me.menuFilterContractType_3.Name = "menuFilterContractType_3"
        Me.menuFilterContractType_3.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_3.Text = "3"
        '
        'menuFilterContractType_4
        '
        Me.menuFilterContractType_4.Name = "menuFilterContractType_4"
        Me.menuFilterContractType_4.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_4.Text = "4"
        '
        'menuFilterContractType_5
        '
        Me.menuFilterContractType_5.Name = "menuFilterContractType_5"
        Me.menuFilterContractType_5.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_5.Text = "5"
        '
        'menuFilterContractType_6
        '
        Me.menuFilterContractType_6.Name = "menuFilterContractType_6"
        Me.menuFilterContractType_6.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_6.Text = "6"
        '
        'menuFilterContractType_9
        '
        Me.menuFilterContractType_9.Name = "menuFilterContractType_9"
        Me.menuFilterContractType_9.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_9.Text = "9"
        '
        'menuFilterDirectionIN
        '
        Me.menuFilterDirectionIN.Name = "menuFilterDirectionIN"
        Me.menuFilterDirectionIN.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterDirectionIN.Text = "Зачисление денежных средств (1, 7, 8)"
        '
        'menuFilterDirectionOUT
        '
        Me.menuFilterDirectionOUT.Name = "menuFilterDirectionOUT"
        Me.menuFilterDirectionOUT.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterDirectionOUT.Text = "Списание денежных средств (2, 9, 0)"
        '
        'menuFilterNoAuthorise
        '
        Me.menuFilterNoAuthorise.Name = "menuFilterNoAuthorise"
        Me.menuFilterNoAuthorise.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterNoAuthorise.Text = "Платежи неавторизованные"
        '
        'menuFilterAdvanced
        '
        Me.menuFilterAdvanced.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuFilterAdvanced.Name = "menuFilterAdvanced"
        Me.menuFilterAdvanced.Size = New System.Drawing.Size(285, 22)
        Me.menuFilterAdvanced.Text = "Расширенный фильтр"
        '
        'menuTotalSum
        '
        Me.menuTotalSum.Image = CType(resources.GetObject("menuTotalSum.Image"), System.Drawing.Image)
        Me.menuTotalSum.Name = "menuTotalSum"
        Me.menuTotalSum.Size = New System.Drawing.Size(397, 22)
        Me.menuTotalSum.Text = "Итоги по платежам"
        '
        'menuLog
        '
        Me.menuLog.Name = "menuLog"
        Me.menuLog.Size = New System.Drawing.Size(397, 22)
        Me.menuLog.Text = "Журнал событий"
        '
        'SplitContainerOplata
        '
        Me.SplitContainerOplata.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainerOplata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerOplata.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerOplata.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerOplata.Name = "SplitContainerOplata"
        Me.SplitContainerOplata.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerOplata.Panel1
        '
        Me.SplitContainerOplata.Panel1.Controls.Add(Me.GridOplata)
        '
        'SplitContainerOplata.Panel2
        '
        Me.SplitContainerOplata.Panel2.Controls.Add(Me.pictureTotalSum)
        Me.SplitContainerOplata.Panel2.Controls.Add(Me.txtTotalSum)
        Me.SplitContainerOplata.Panel2.Controls.Add(Me.GridTotalSum)
        Me.SplitContainerOplata.Size = New System.Drawing.Size(978, 512)
        Me.SplitContainerOplata.SplitterDistance = 358
        Me.SplitContainerOplata.SplitterWidth = 5
        Me.SplitContainerOplata.TabIndex = 2
        '
        'GridOplata
        '
        Me.GridOplata.AllowUserToAddRows = False
        Me.GridOplata.AllowUserToChooseRows = True
        Me.GridOplata.AllowUserToDeleteRows = False
        Me.GridOplata.AllowUserToOrderColumns = True
        Me.GridOplata.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridOplata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridOplata.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridOplata.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridOplata.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridOplata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridOplata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridOplata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.OPL_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.NPP, Me.D_REFER, Me.N_REFER, Me.DIRECTION, Me.KODOP, Me.TYPE, Me.TYPE_99010, Me.VID_USLUG, Me.F402_KODOP, Me.N_PS, Me.N_KONTR, Me.D_KONTR, Me.N_SCHET, Me.N_PLAT, Me.D_PLAT, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.KKURS, Me.D_OZHID, Me.D_AVANS, Me.KOR, Me.N_KOR, Me.PRIZ_REASON_KOR_DESC, Me.PR_PRED_DOC, Me.D_SPR_PRED, Me.NAMEP, Me.PARTNER_KODS, Me.NAMEB, Me.KODS, Me.THIRD_PARTY_NAME, Me.THIRD_PARTY_KODS, Me.PRIZ_FIX, Me.PRIZ_BCARD, Me.PRIZ_OUT, Me.KODS_IN_BANK, Me.ZARUBEZH_SCHET_N_SCHET, Me.D_VAL, Me.VID_DIRECTION, Me.KOD_VAL, Me.SUM_VAL, Me.D_REFER_FIRST, Me.DIRECTION_FIRST, Me.KODOP_FIRST, Me.PRIM_KODS, Me.PRIM_KODS_DOLG, Me.PRIM_INN_DOLG, Me.PRIM, Me.PRIM_BANK, Me.BUILD_NAME_USLUG, Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG, Me.PRIM_USLUG, Me.FIO_OPER, Me.D_ACCEPT, Me.DKOR, Me.D_LOAD, Me.D_AUTHORISE, Me.U_ISB_ID, Me.PLAT_GUID, Me.D_VAL_PROD, Me.SUM_VAL_PROD, Me.PR_NOT_BANK_UK, Me.REGNB_NOT_BANK_UK, Me.PRIZ_138, Me.PARTNER_ID, Me.IN_PART_BANK_ID, Me.SCHET_ID, Me.PR_CASH, Me.D_CASH_SCHET_KASSA, Me.CASH_PRIZ_OUT, Me.D_CASH_IMPORT, Me.THIRD_PARTY_ID})
        Me.GridOplata.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridOplata.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridOplata.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOplata.Legend = Nothing
        Me.GridOplata.Location = New System.Drawing.Point(0, 0)
        Me.GridOplata.Name = "GridOplata"
        Me.GridOplata.ReadOnly = True
        Me.GridOplata.RowHeadersVisible = False
        Me.GridOplata.RowHeadersWidth = 45
        Me.GridOplata.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridOplata.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridOplata.RowTemplate.Height = 19
        Me.GridOplata.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridOplata.Size = New System.Drawing.Size(978, 358)
        Me.GridOplata.TabIndex = 2
        '
        'pictureTotalSum
        '
        Me.pictureTotalSum.Image = CType(resources.GetObject("pictureTotalSum.Image"), System.Drawing.Image)
        Me.pictureTotalSum.Location = New System.Drawing.Point(-4, 1)
        Me.pictureTotalSum.Name = "pictureTotalSum"
        Me.pictureTotalSum.Size = New System.Drawing.Size(27, 18)
        Me.pictureTotalSum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureTotalSum.TabIndex = 5
        Me.pictureTotalSum.TabStop = False
        '
        'txtTotalSum
        '
        Me.txtTotalSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalSum.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTotalSum.ForeColor = System.Drawing.Color.Black
        Me.txtTotalSum.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtTotalSum.Location = New System.Drawing.Point(0, 1)
        Me.txtTotalSum.Name = "txtTotalSum"
        Me.txtTotalSum.Size = New System.Drawing.Size(909, 20)
        Me.txtTotalSum.TabIndex = 4
        Me.txtTotalSum.Text = "Итоги по платежам"
        Me.txtTotalSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridTotalSum
        '
        Me.GridTotalSum.AllowUserToAddRows = False
        Me.GridTotalSum.AllowUserToDeleteRows = False
        Me.GridTotalSum.AllowUserToOrderColumns = True
        Me.GridTotalSum.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        Me.GridTotalSum.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GridTotalSum.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridTotalSum.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridTotalSum.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridTotalSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridTotalSum.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTotalSum.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GridTotalSum.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTotalSum.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TOTAL_VAL, Me.TOTAL_VALP_SUM_TOTAL, Me.TOTAL_VALP_SUM_IN, Me.TOTAL_VALP_SUM_OUT, Me.TOTAL_VALP_SUM_DELTA, Me.TOTAL_VALK_SUM_TOTAL, Me.TOTAL_VALK_SUM_IN, Me.TOTAL_VALK_SUM_OUT, Me.TOTAL_VALK_SUM_DELTA})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridTotalSum.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridTotalSum.Legend = Nothing
        Me.GridTotalSum.Location = New System.Drawing.Point(0, 22)
        Me.GridTotalSum.Name = "GridTotalSum"
        Me.GridTotalSum.ReadOnly = True
        Me.GridTotalSum.RowHeadersVisible = False
        Me.GridTotalSum.RowHeadersWidth = 45
        Me.GridTotalSum.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridTotalSum.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.GridTotalSum.RowTemplate.Height = 19
        Me.GridTotalSum.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTotalSum.Size = New System.Drawing.Size(978, 126)
        Me.GridTotalSum.TabIndex = 3
        '
        'TOTAL_VAL
        '
        Me.TOTAL_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TOTAL_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TOTAL_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VAL.DataPropertyName = "VAL"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TOTAL_VAL.DefaultCellStyle = DataGridViewCellStyle9
        Me.TOTAL_VAL.HeaderText = "Код валюты"
        Me.TOTAL_VAL.IsPrimaryKey = True
        Me.TOTAL_VAL.Name = "TOTAL_VAL"
        Me.TOTAL_VAL.ReadOnly = True
        Me.TOTAL_VAL.Width = 65
        '
        'TOTAL_VALP_SUM_TOTAL
        '
        Me.TOTAL_VALP_SUM_TOTAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALP_SUM_TOTAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALP_SUM_TOTAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALP_SUM_TOTAL.DataPropertyName = "VALP_SUM_TOTAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N2"
        Me.TOTAL_VALP_SUM_TOTAL.DefaultCellStyle = DataGridViewCellStyle10
        Me.TOTAL_VALP_SUM_TOTAL.HeaderText = "Общая сумма в валюте платежа"
        Me.TOTAL_VALP_SUM_TOTAL.Name = "TOTAL_VALP_SUM_TOTAL"
        Me.TOTAL_VALP_SUM_TOTAL.ReadOnly = True
        Me.TOTAL_VALP_SUM_TOTAL.Visible = False
        '
        'TOTAL_VALP_SUM_IN
        '
        Me.TOTAL_VALP_SUM_IN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALP_SUM_IN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALP_SUM_IN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALP_SUM_IN.DataPropertyName = "VALP_SUM_IN"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.TOTAL_VALP_SUM_IN.DefaultCellStyle = DataGridViewCellStyle11
        Me.TOTAL_VALP_SUM_IN.HeaderText = "Зачислено в валюте платежа"
        Me.TOTAL_VALP_SUM_IN.Name = "TOTAL_VALP_SUM_IN"
        Me.TOTAL_VALP_SUM_IN.ReadOnly = True
        '
        'TOTAL_VALP_SUM_OUT
        '
        Me.TOTAL_VALP_SUM_OUT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALP_SUM_OUT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALP_SUM_OUT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALP_SUM_OUT.DataPropertyName = "VALP_SUM_OUT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.TOTAL_VALP_SUM_OUT.DefaultCellStyle = DataGridViewCellStyle12
        Me.TOTAL_VALP_SUM_OUT.HeaderText = "Списано в валюте платежа"
        Me.TOTAL_VALP_SUM_OUT.Name = "TOTAL_VALP_SUM_OUT"
        Me.TOTAL_VALP_SUM_OUT.ReadOnly = True
        '
        'TOTAL_VALP_SUM_DELTA
        '
        Me.TOTAL_VALP_SUM_DELTA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALP_SUM_DELTA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALP_SUM_DELTA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALP_SUM_DELTA.DataPropertyName = "VALP_SUM_DELTA"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.TOTAL_VALP_SUM_DELTA.DefaultCellStyle = DataGridViewCellStyle13
        Me.TOTAL_VALP_SUM_DELTA.HeaderText = "Разница в валюте платежа"
        Me.TOTAL_VALP_SUM_DELTA.Name = "TOTAL_VALP_SUM_DELTA"
        Me.TOTAL_VALP_SUM_DELTA.ReadOnly = True
        '
        'TOTAL_VALK_SUM_TOTAL
        '
        Me.TOTAL_VALK_SUM_TOTAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALK_SUM_TOTAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK_SUM_TOTAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALK_SUM_TOTAL.DataPropertyName = "VALK_SUM_TOTAL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.TOTAL_VALK_SUM_TOTAL.DefaultCellStyle = DataGridViewCellStyle14
        Me.TOTAL_VALK_SUM_TOTAL.HeaderText = "Общая сумма в валюте контракта (договора)"
        Me.TOTAL_VALK_SUM_TOTAL.Name = "TOTAL_VALK_SUM_TOTAL"
        Me.TOTAL_VALK_SUM_TOTAL.ReadOnly = True
        Me.TOTAL_VALK_SUM_TOTAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TOTAL_VALK_SUM_TOTAL.Visible = False
        '
        'TOTAL_VALK_SUM_IN
        '
        Me.TOTAL_VALK_SUM_IN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALK_SUM_IN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK_SUM_IN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALK_SUM_IN.DataPropertyName = "VALK_SUM_IN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.TOTAL_VALK_SUM_IN.DefaultCellStyle = DataGridViewCellStyle15
        Me.TOTAL_VALK_SUM_IN.HeaderText = "Зачислено в валюте контракта (договора)"
        Me.TOTAL_VALK_SUM_IN.Name = "TOTAL_VALK_SUM_IN"
        Me.TOTAL_VALK_SUM_IN.ReadOnly = True
        Me.TOTAL_VALK_SUM_IN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TOTAL_VALK_SUM_OUT
        '
        Me.TOTAL_VALK_SUM_OUT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALK_SUM_OUT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK_SUM_OUT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALK_SUM_OUT.DataPropertyName = "VALK_SUM_OUT"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.TOTAL_VALK_SUM_OUT.DefaultCellStyle = DataGridViewCellStyle16
        Me.TOTAL_VALK_SUM_OUT.HeaderText = "Списано в валюте контракта (договора)"
        Me.TOTAL_VALK_SUM_OUT.Name = "TOTAL_VALK_SUM_OUT"
        Me.TOTAL_VALK_SUM_OUT.ReadOnly = True
        Me.TOTAL_VALK_SUM_OUT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TOTAL_VALK_SUM_DELTA
        '
        Me.TOTAL_VALK_SUM_DELTA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALK_SUM_DELTA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK_SUM_DELTA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.TOTAL_VALK_SUM_DELTA.DataPropertyName = "VALK_SUM_DELTA"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.TOTAL_VALK_SUM_DELTA.DefaultCellStyle = DataGridViewCellStyle17
        Me.TOTAL_VALK_SUM_DELTA.HeaderText = "Разница в валюте контракта (договора)"
        Me.TOTAL_VALK_SUM_DELTA.Name = "TOTAL_VALK_SUM_DELTA"
        Me.TOTAL_VALK_SUM_DELTA.ReadOnly = True
        Me.TOTAL_VALK_SUM_DELTA.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Progress
        '
        Me.Progress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Progress.Location = New System.Drawing.Point(0, 0)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(978, 1)
        Me.Progress.Step = 1
        Me.Progress.TabIndex = 15
        Me.Progress.Visible = False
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
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle19
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle21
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
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle22
        Me.PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'NPP
        '
        Me.NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle23
        Me.NPP.HeaderText = "№ п/п"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 49
        '
        'D_REFER
        '
        Me.D_REFER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "dd.MM.yyyy"
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle24
        Me.D_REFER.HeaderText = "Дата платежа"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 72
        '
        'N_REFER
        '
        Me.N_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_REFER.DataPropertyName = "N_REFER"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.DefaultCellStyle = DataGridViewCellStyle25
        Me.N_REFER.HeaderText = "Номер референса"
        Me.N_REFER.Name = "N_REFER"
        Me.N_REFER.ReadOnly = True
        Me.N_REFER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_REFER.Visible = False
        Me.N_REFER.Width = 120
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle26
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
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle27
        Me.KODOP.HeaderText = "Код вида операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 66
        '
        'TYPE
        '
        Me.TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle28
        Me.TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Visible = False
        '
        'TYPE_99010
        '
        Me.TYPE_99010.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_99010.DataPropertyName = "TYPE_99010"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.DefaultCellStyle = DataGridViewCellStyle29
        Me.TYPE_99010.HeaderText = "Детализация кода 99010"
        Me.TYPE_99010.Name = "TYPE_99010"
        Me.TYPE_99010.ReadOnly = True
        Me.TYPE_99010.Visible = False
        '
        'VID_USLUG
        '
        Me.VID_USLUG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_USLUG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_USLUG.DataPropertyName = "VID_USLUG"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.DefaultCellStyle = DataGridViewCellStyle30
        Me.VID_USLUG.HeaderText = "Код вида работ, услуг"
        Me.VID_USLUG.Name = "VID_USLUG"
        Me.VID_USLUG.ReadOnly = True
        Me.VID_USLUG.ToolTipText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
    "ости и операций неторгового характера"
        Me.VID_USLUG.Width = 48
        '
        'F402_KODOP
        '
        Me.F402_KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F402_KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F402_KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F402_KODOP.DataPropertyName = "F402_KODOP"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F402_KODOP.DefaultCellStyle = DataGridViewCellStyle31
        Me.F402_KODOP.HeaderText = "Код вида операции при оплате работ, услуг"
        Me.F402_KODOP.Name = "F402_KODOP"
        Me.F402_KODOP.ReadOnly = True
        Me.F402_KODOP.ToolTipText = "Код вида операции при оплате работ, услуг, передачи информации, результатов инте" & _
    "ллектуальной деятельности и операций неторгового характера"
        Me.F402_KODOP.Width = 97
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle32
        Me.N_PS.HeaderText = "Номер УК ( ПС )"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS.Width = 143
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle33
        Me.N_KONTR.HeaderText = "Номер контракта (договора) или иного документа"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_KONTR.Width = 130
        '
        'D_KONTR
        '
        Me.D_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_KONTR.HeaderText = "Дата контракта (договора) или иного документа"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Visible = False
        Me.D_KONTR.Width = 115
        '
        'N_SCHET
        '
        Me.N_SCHET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle35
        Me.N_SCHET.HeaderText = "Номер счёта"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Visible = False
        Me.N_SCHET.Width = 144
        '
        'N_PLAT
        '
        Me.N_PLAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_PLAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PLAT.DataPropertyName = "N_PLAT"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_PLAT.DefaultCellStyle = DataGridViewCellStyle36
        Me.N_PLAT.HeaderText = "Номер платёжного поручения"
        Me.N_PLAT.Name = "N_PLAT"
        Me.N_PLAT.ReadOnly = True
        Me.N_PLAT.Visible = False
        Me.N_PLAT.Width = 120
        '
        'D_PLAT
        '
        Me.D_PLAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PLAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PLAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PLAT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_PLAT.DataPropertyName = "D_PLAT"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.Format = "dd.MM.yyyy"
        Me.D_PLAT.DefaultCellStyle = DataGridViewCellStyle37
        Me.D_PLAT.HeaderText = "Дата платёжного поручения"
        Me.D_PLAT.Name = "D_PLAT"
        Me.D_PLAT.ReadOnly = True
        Me.D_PLAT.Visible = False
        Me.D_PLAT.Width = 83
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle38
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 68
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle39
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
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle40
        Me.VALK.HeaderText = "Код валюты контракта (договора)"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 77
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle41
        Me.SUMK.HeaderText = "Сумма в валюте контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        '
        'KKURS
        '
        Me.KKURS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KKURS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KKURS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.KKURS.DataPropertyName = "KKURS"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.Format = "N2"
        Me.KKURS.DefaultCellStyle = DataGridViewCellStyle42
        Me.KKURS.HeaderText = "Кросс курс"
        Me.KKURS.Name = "KKURS"
        Me.KKURS.ReadOnly = True
        Me.KKURS.Visible = False
        Me.KKURS.Width = 80
        '
        'D_OZHID
        '
        Me.D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle43
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 82
        '
        'D_AVANS
        '
        Me.D_AVANS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Format = "dd.MM.yyyy"
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle44
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        Me.D_AVANS.Visible = False
        Me.D_AVANS.Width = 79
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle45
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
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle46
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        Me.N_KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_KOR.Width = 97
        '
        'PRIZ_REASON_KOR_DESC
        '
        Me.PRIZ_REASON_KOR_DESC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIZ_REASON_KOR_DESC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_REASON_KOR_DESC.DataPropertyName = "PRIZ_REASON_KOR_DESC"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIZ_REASON_KOR_DESC.DefaultCellStyle = DataGridViewCellStyle47
        Me.PRIZ_REASON_KOR_DESC.HeaderText = "Причина корректировки"
        Me.PRIZ_REASON_KOR_DESC.Name = "PRIZ_REASON_KOR_DESC"
        Me.PRIZ_REASON_KOR_DESC.ReadOnly = True
        Me.PRIZ_REASON_KOR_DESC.Visible = False
        Me.PRIZ_REASON_KOR_DESC.Width = 202
        '
        'PR_PRED_DOC
        '
        Me.PR_PRED_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle48
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        Me.PR_PRED_DOC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'D_SPR_PRED
        '
        Me.D_SPR_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_SPR_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_SPR_PRED.DataPropertyName = "D_SPR_PRED"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.Format = "dd.MM.yyyy"
        Me.D_SPR_PRED.DefaultCellStyle = DataGridViewCellStyle49
        Me.D_SPR_PRED.HeaderText = "Дата представления документов"
        Me.D_SPR_PRED.Name = "D_SPR_PRED"
        Me.D_SPR_PRED.ReadOnly = True
        Me.D_SPR_PRED.ToolTipText = "Дата представления документов, связанных с проведением операции"
        Me.D_SPR_PRED.Visible = False
        '
        'NAMEP
        '
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle50
        Me.NAMEP.HeaderText = "Получатель / плательщик"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.Width = 190
        '
        'PARTNER_KODS
        '
        Me.PARTNER_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PARTNER_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_KODS.DataPropertyName = "PARTNER_KODS"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_KODS.DefaultCellStyle = DataGridViewCellStyle51
        Me.PARTNER_KODS.HeaderText = "Код страны получателя / плательщика"
        Me.PARTNER_KODS.Name = "PARTNER_KODS"
        Me.PARTNER_KODS.ReadOnly = True
        Me.PARTNER_KODS.Width = 90
        '
        'NAMEB
        '
        Me.NAMEB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB.DataPropertyName = "NAMEB"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB.DefaultCellStyle = DataGridViewCellStyle52
        Me.NAMEB.HeaderText = "Банк получателя / плательщика"
        Me.NAMEB.Name = "NAMEB"
        Me.NAMEB.ReadOnly = True
        Me.NAMEB.Width = 190
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle53
        Me.KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KODS.Width = 128
        '
        'THIRD_PARTY_NAME
        '
        Me.THIRD_PARTY_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.THIRD_PARTY_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.THIRD_PARTY_NAME.DataPropertyName = "THIRD_PARTY_NAME"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.THIRD_PARTY_NAME.DefaultCellStyle = DataGridViewCellStyle54
        Me.THIRD_PARTY_NAME.HeaderText = "Третье лицо"
        Me.THIRD_PARTY_NAME.Name = "THIRD_PARTY_NAME"
        Me.THIRD_PARTY_NAME.ReadOnly = True
        Me.THIRD_PARTY_NAME.Visible = False
        Me.THIRD_PARTY_NAME.Width = 190
        '
        'THIRD_PARTY_KODS
        '
        Me.THIRD_PARTY_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.THIRD_PARTY_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.THIRD_PARTY_KODS.DataPropertyName = "THIRD_PARTY_KODS"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_KODS.DefaultCellStyle = DataGridViewCellStyle55
        Me.THIRD_PARTY_KODS.HeaderText = "Код страны третьего лица"
        Me.THIRD_PARTY_KODS.Name = "THIRD_PARTY_KODS"
        Me.THIRD_PARTY_KODS.ReadOnly = True
        Me.THIRD_PARTY_KODS.Visible = False
        Me.THIRD_PARTY_KODS.Width = 78
        '
        'PRIZ_FIX
        '
        Me.PRIZ_FIX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_FIX.DataPropertyName = "PRIZ_FIX"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.NullValue = Nothing
        Me.PRIZ_FIX.DefaultCellStyle = DataGridViewCellStyle56
        Me.PRIZ_FIX.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_FIX.HeaderText = "Периодический фиксированный платеж"
        Me.PRIZ_FIX.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_FIX.Name = "PRIZ_FIX"
        Me.PRIZ_FIX.ReadOnly = True
        Me.PRIZ_FIX.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_FIX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_FIX.Visible = False
        Me.PRIZ_FIX.Width = 104
        '
        'PRIZ_BCARD
        '
        Me.PRIZ_BCARD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_BCARD.DataPropertyName = "PRIZ_BCARD"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.NullValue = Nothing
        Me.PRIZ_BCARD.DefaultCellStyle = DataGridViewCellStyle57
        Me.PRIZ_BCARD.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.PRIZ_BCARD.HeaderText = "Использование банковской карты при списании"
        Me.PRIZ_BCARD.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_BCARD.MinimumWidth = 25
        Me.PRIZ_BCARD.Name = "PRIZ_BCARD"
        Me.PRIZ_BCARD.ReadOnly = True
        Me.PRIZ_BCARD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_BCARD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_BCARD.Visible = False
        '
        'PRIZ_OUT
        '
        Me.PRIZ_OUT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_OUT.DataPropertyName = "PRIZ_OUT"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.NullValue = Nothing
        Me.PRIZ_OUT.DefaultCellStyle = DataGridViewCellStyle58
        Me.PRIZ_OUT.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.PRIZ_OUT.HeaderText = "Проведение расчётов через иностранные банки"
        Me.PRIZ_OUT.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_OUT.MinimumWidth = 25
        Me.PRIZ_OUT.Name = "PRIZ_OUT"
        Me.PRIZ_OUT.ReadOnly = True
        Me.PRIZ_OUT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_OUT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_OUT.Visible = False
        Me.PRIZ_OUT.Width = 113
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle59
        Me.KODS_IN_BANK.HeaderText = "Код страны банка - нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 80
        '
        'ZARUBEZH_SCHET_N_SCHET
        '
        Me.ZARUBEZH_SCHET_N_SCHET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ZARUBEZH_SCHET_N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZARUBEZH_SCHET_N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZARUBEZH_SCHET_N_SCHET.DataPropertyName = "ZARUBEZH_SCHET_N_SCHET"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZARUBEZH_SCHET_N_SCHET.DefaultCellStyle = DataGridViewCellStyle60
        Me.ZARUBEZH_SCHET_N_SCHET.HeaderText = "Номер счёта в банке - нерезиденте"
        Me.ZARUBEZH_SCHET_N_SCHET.Name = "ZARUBEZH_SCHET_N_SCHET"
        Me.ZARUBEZH_SCHET_N_SCHET.ReadOnly = True
        Me.ZARUBEZH_SCHET_N_SCHET.Visible = False
        Me.ZARUBEZH_SCHET_N_SCHET.Width = 220
        '
        'D_VAL
        '
        Me.D_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_VAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_VAL.DataPropertyName = "D_VAL"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.Format = "dd.MM.yyyy"
        Me.D_VAL.DefaultCellStyle = DataGridViewCellStyle61
        Me.D_VAL.HeaderText = "Дата валютирования"
        Me.D_VAL.Name = "D_VAL"
        Me.D_VAL.ReadOnly = True
        Me.D_VAL.ToolTipText = "Дата зачисления (списания) денежных средств на корреспондентский счёт"
        Me.D_VAL.Visible = False
        Me.D_VAL.Width = 97
        '
        'VID_DIRECTION
        '
        Me.VID_DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_DIRECTION.DataPropertyName = "VID_DIRECTION"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_DIRECTION.DefaultCellStyle = DataGridViewCellStyle62
        Me.VID_DIRECTION.HeaderText = "Направление платежа при оплате работ, услуг"
        Me.VID_DIRECTION.Name = "VID_DIRECTION"
        Me.VID_DIRECTION.ReadOnly = True
        Me.VID_DIRECTION.ToolTipText = "Направление платежа при оплате работ, услуг, результатов интеллектуальной деятел" & _
    "ьности и товаров"
        Me.VID_DIRECTION.Visible = False
        Me.VID_DIRECTION.Width = 82
        '
        'KOD_VAL
        '
        Me.KOD_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle63
        Me.KOD_VAL.HeaderText = "Код валюты корреспондентсткого счета"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Width = 130
        '
        'SUM_VAL
        '
        Me.SUM_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_VAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.SUM_VAL.DataPropertyName = "SUM_VAL"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle64.Format = "N2"
        Me.SUM_VAL.DefaultCellStyle = DataGridViewCellStyle64
        Me.SUM_VAL.HeaderText = "Сумма в валюте корреспондентского счета"
        Me.SUM_VAL.Name = "SUM_VAL"
        Me.SUM_VAL.ReadOnly = True
        Me.SUM_VAL.Visible = False
        Me.SUM_VAL.Width = 120
        '
        'D_REFER_FIRST
        '
        Me.D_REFER_FIRST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_REFER_FIRST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER_FIRST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER_FIRST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_REFER_FIRST.DataPropertyName = "D_REFER_FIRST"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle65.Format = "dd.MM.yyyy"
        Me.D_REFER_FIRST.DefaultCellStyle = DataGridViewCellStyle65
        Me.D_REFER_FIRST.HeaderText = "Дата первоначального платежа"
        Me.D_REFER_FIRST.Name = "D_REFER_FIRST"
        Me.D_REFER_FIRST.ReadOnly = True
        Me.D_REFER_FIRST.ToolTipText = "Дата первоначального платежа при возврате денежных средств"
        Me.D_REFER_FIRST.Visible = False
        Me.D_REFER_FIRST.Width = 107
        '
        'DIRECTION_FIRST
        '
        Me.DIRECTION_FIRST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION_FIRST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION_FIRST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION_FIRST.DataPropertyName = "DIRECTION_FIRST"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION_FIRST.DefaultCellStyle = DataGridViewCellStyle66
        Me.DIRECTION_FIRST.HeaderText = "Направление первоначального платежа"
        Me.DIRECTION_FIRST.Name = "DIRECTION_FIRST"
        Me.DIRECTION_FIRST.ReadOnly = True
        Me.DIRECTION_FIRST.ToolTipText = "Направление первоначального платежа при возврате денежных средств"
        Me.DIRECTION_FIRST.Visible = False
        Me.DIRECTION_FIRST.Width = 109
        '
        'KODOP_FIRST
        '
        Me.KODOP_FIRST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODOP_FIRST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP_FIRST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP_FIRST.DataPropertyName = "KODOP_FIRST"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP_FIRST.DefaultCellStyle = DataGridViewCellStyle67
        Me.KODOP_FIRST.HeaderText = "Код вида операции первоначального платежа"
        Me.KODOP_FIRST.Name = "KODOP_FIRST"
        Me.KODOP_FIRST.ReadOnly = True
        Me.KODOP_FIRST.ToolTipText = "Код вида операции первоначального платежа при возврате денежных средств"
        Me.KODOP_FIRST.Visible = False
        Me.KODOP_FIRST.Width = 109
        '
        'PRIM_KODS
        '
        Me.PRIM_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIM_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_KODS.DataPropertyName = "PRIM_KODS"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_KODS.DefaultCellStyle = DataGridViewCellStyle68
        Me.PRIM_KODS.HeaderText = "Код страны, на территории которой осуществлялась покупка (продажа) товара"
        Me.PRIM_KODS.Name = "PRIM_KODS"
        Me.PRIM_KODS.ReadOnly = True
        Me.PRIM_KODS.Visible = False
        Me.PRIM_KODS.Width = 165
        '
        'PRIM_KODS_DOLG
        '
        Me.PRIM_KODS_DOLG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIM_KODS_DOLG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_KODS_DOLG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_KODS_DOLG.DataPropertyName = "PRIM_KODS_DOLG"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_KODS_DOLG.DefaultCellStyle = DataGridViewCellStyle69
        Me.PRIM_KODS_DOLG.HeaderText = "Код страны местонахождения должника (кредитора) нерезидента"
        Me.PRIM_KODS_DOLG.Name = "PRIM_KODS_DOLG"
        Me.PRIM_KODS_DOLG.ReadOnly = True
        Me.PRIM_KODS_DOLG.Visible = False
        Me.PRIM_KODS_DOLG.Width = 155
        '
        'PRIM_INN_DOLG
        '
        Me.PRIM_INN_DOLG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIM_INN_DOLG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_INN_DOLG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_INN_DOLG.DataPropertyName = "PRIM_INN_DOLG"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_INN_DOLG.DefaultCellStyle = DataGridViewCellStyle70
        Me.PRIM_INN_DOLG.HeaderText = "ИНН должника (кредитора) резидента"
        Me.PRIM_INN_DOLG.Name = "PRIM_INN_DOLG"
        Me.PRIM_INN_DOLG.ReadOnly = True
        Me.PRIM_INN_DOLG.Visible = False
        Me.PRIM_INN_DOLG.Width = 84
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle71
        Me.PRIM.HeaderText = "Примечание (для ВБК)"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIM.Width = 200
        '
        'PRIM_BANK
        '
        Me.PRIM_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_BANK.DataPropertyName = "PRIM_BANK"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_BANK.DefaultCellStyle = DataGridViewCellStyle72
        Me.PRIM_BANK.HeaderText = "Примечание (для нужд банка)"
        Me.PRIM_BANK.Name = "PRIM_BANK"
        Me.PRIM_BANK.ReadOnly = True
        Me.PRIM_BANK.Visible = False
        Me.PRIM_BANK.Width = 200
        '
        'BUILD_NAME_USLUG
        '
        Me.BUILD_NAME_USLUG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BUILD_NAME_USLUG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BUILD_NAME_USLUG.DataPropertyName = "BUILD_NAME_USLUG"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BUILD_NAME_USLUG.DefaultCellStyle = DataGridViewCellStyle73
        Me.BUILD_NAME_USLUG.HeaderText = "Примечание № 1 (402 форма)"
        Me.BUILD_NAME_USLUG.Name = "BUILD_NAME_USLUG"
        Me.BUILD_NAME_USLUG.ReadOnly = True
        Me.BUILD_NAME_USLUG.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BUILD_NAME_USLUG.ToolTipText = "Наименование строительного объекта (строительной площадки)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Пункт отправления груза" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Место на" & _
    "хождения арендуемого объекта" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Цель покупки (продажи) товара" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Краткое наим" & _
    "енование предмета договора"
        Me.BUILD_NAME_USLUG.Visible = False
        Me.BUILD_NAME_USLUG.Width = 200
        '
        'BUILD_PLACE_USLUG_PRIM_NAME_DOLG
        '
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.DataPropertyName = "BUILD_PLACE_USLUG_PRIM_NAME_DOLG"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.DefaultCellStyle = DataGridViewCellStyle74
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.HeaderText = "Примечание № 2 (402 форма)"
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.Name = "BUILD_PLACE_USLUG_PRIM_NAME_DOLG"
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.ReadOnly = True
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.ToolTipText = "Место нахождения строительного объекта (строительной площадки)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Пункт назначения груза" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Кратко" & _
    "е наименование должника (кредитора)"
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.Visible = False
        Me.BUILD_PLACE_USLUG_PRIM_NAME_DOLG.Width = 200
        '
        'PRIM_USLUG
        '
        Me.PRIM_USLUG.DataPropertyName = "PRIM_USLUG"
        Me.PRIM_USLUG.HeaderText = "Примечание № 3 (402 форма)"
        Me.PRIM_USLUG.Name = "PRIM_USLUG"
        Me.PRIM_USLUG.ReadOnly = True
        Me.PRIM_USLUG.ToolTipText = "Назначение платежа при превышении порога значения" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Краткое наименование товара п" & _
    "ри превышении порога значения"
        Me.PRIM_USLUG.Visible = False
        Me.PRIM_USLUG.Width = 200
        '
        'FIO_OPER
        '
        Me.FIO_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_OPER.DataPropertyName = "FIO_OPER"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER.DefaultCellStyle = DataGridViewCellStyle75
        Me.FIO_OPER.HeaderText = "ФИО лица, ответственного за проведение операции"
        Me.FIO_OPER.Name = "FIO_OPER"
        Me.FIO_OPER.ReadOnly = True
        Me.FIO_OPER.Width = 155
        '
        'D_ACCEPT
        '
        Me.D_ACCEPT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_ACCEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle76
        Me.D_ACCEPT.HeaderText = "Дата принятия СВО"
        Me.D_ACCEPT.Name = "D_ACCEPT"
        Me.D_ACCEPT.ReadOnly = True
        Me.D_ACCEPT.Width = 77
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle77
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 110
        '
        'D_LOAD
        '
        Me.D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle78
        Me.D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Visible = False
        Me.D_LOAD.Width = 73
        '
        'D_AUTHORISE
        '
        Me.D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle79.Format = "dd.MM.yyyy"
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle79
        Me.D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.D_AUTHORISE.Name = "D_AUTHORISE"
        Me.D_AUTHORISE.ReadOnly = True
        Me.D_AUTHORISE.Visible = False
        Me.D_AUTHORISE.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle80
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор платежа"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 260
        '
        'PLAT_GUID
        '
        Me.PLAT_GUID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PLAT_GUID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PLAT_GUID.DataPropertyName = "PLAT_GUID"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PLAT_GUID.DefaultCellStyle = DataGridViewCellStyle81
        Me.PLAT_GUID.HeaderText = "Уникальный идентификатор платежного поручения"
        Me.PLAT_GUID.Name = "PLAT_GUID"
        Me.PLAT_GUID.ReadOnly = True
        Me.PLAT_GUID.Visible = False
        Me.PLAT_GUID.Width = 260
        '
        'D_VAL_PROD
        '
        Me.D_VAL_PROD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_VAL_PROD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_VAL_PROD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_VAL_PROD.DataPropertyName = "D_VAL_PROD"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.Format = "dd.MM.yyyy"
        Me.D_VAL_PROD.DefaultCellStyle = DataGridViewCellStyle82
        Me.D_VAL_PROD.HeaderText = "Дата продажи иностранной валюты"
        Me.D_VAL_PROD.Name = "D_VAL_PROD"
        Me.D_VAL_PROD.ReadOnly = True
        Me.D_VAL_PROD.Visible = False
        Me.D_VAL_PROD.Width = 90
        '
        'SUM_VAL_PROD
        '
        Me.SUM_VAL_PROD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_VAL_PROD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_VAL_PROD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Float
        Me.SUM_VAL_PROD.DataPropertyName = "SUM_VAL_PROD"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle83.Format = "N2"
        Me.SUM_VAL_PROD.DefaultCellStyle = DataGridViewCellStyle83
        Me.SUM_VAL_PROD.HeaderText = "Сумма проданной иностранной валюты"
        Me.SUM_VAL_PROD.Name = "SUM_VAL_PROD"
        Me.SUM_VAL_PROD.ReadOnly = True
        Me.SUM_VAL_PROD.Visible = False
        '
        'PR_NOT_BANK_UK
        '
        Me.PR_NOT_BANK_UK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_NOT_BANK_UK.DataPropertyName = "PR_NOT_BANK_UK"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.NullValue = Nothing
        Me.PR_NOT_BANK_UK.DefaultCellStyle = DataGridViewCellStyle84
        Me.PR_NOT_BANK_UK.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_BANK_UK.HeaderText = "Проведение расчётов в УБ, отличном от банка УК"
        Me.PR_NOT_BANK_UK.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_NOT_BANK_UK.Name = "PR_NOT_BANK_UK"
        Me.PR_NOT_BANK_UK.ReadOnly = True
        Me.PR_NOT_BANK_UK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_NOT_BANK_UK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_NOT_BANK_UK.Width = 110
        '
        'REGNB_NOT_BANK_UK
        '
        Me.REGNB_NOT_BANK_UK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_NOT_BANK_UK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB_NOT_BANK_UK.DataPropertyName = "REGNB_NOT_BANK_UK"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB_NOT_BANK_UK.DefaultCellStyle = DataGridViewCellStyle85
        Me.REGNB_NOT_BANK_UK.HeaderText = "Регистрационный номер банка, в котором проведены расчёты"
        Me.REGNB_NOT_BANK_UK.Name = "REGNB_NOT_BANK_UK"
        Me.REGNB_NOT_BANK_UK.ReadOnly = True
        Me.REGNB_NOT_BANK_UK.Width = 125
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle86
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle87
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Visible = False
        '
        'IN_PART_BANK_ID
        '
        Me.IN_PART_BANK_ID.AllowUserToSee = False
        Me.IN_PART_BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_BANK_ID.DataPropertyName = "IN_PART_BANK_ID"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_BANK_ID.DefaultCellStyle = DataGridViewCellStyle88
        Me.IN_PART_BANK_ID.HeaderText = "IN_PART_BANK_ID"
        Me.IN_PART_BANK_ID.Name = "IN_PART_BANK_ID"
        Me.IN_PART_BANK_ID.ReadOnly = True
        Me.IN_PART_BANK_ID.Visible = False
        '
        'SCHET_ID
        '
        Me.SCHET_ID.AllowUserToSee = False
        Me.SCHET_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SCHET_ID.DataPropertyName = "SCHET_ID"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.DefaultCellStyle = DataGridViewCellStyle89
        Me.SCHET_ID.HeaderText = "SCHET_ID"
        Me.SCHET_ID.Name = "SCHET_ID"
        Me.SCHET_ID.ReadOnly = True
        Me.SCHET_ID.Visible = False
        '
        'PR_CASH
        '
        Me.PR_CASH.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CASH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CASH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_CASH.DataPropertyName = "PR_CASH"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CASH.DefaultCellStyle = DataGridViewCellStyle90
        Me.PR_CASH.HeaderText = "Проведение расчётов с нерезидентами в наличной форме"
        Me.PR_CASH.Name = "PR_CASH"
        Me.PR_CASH.ReadOnly = True
        Me.PR_CASH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_CASH.Width = 110
        '
        'D_CASH_SCHET_KASSA
        '
        Me.D_CASH_SCHET_KASSA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CASH_SCHET_KASSA.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CASH_SCHET_KASSA.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_CASH_SCHET_KASSA.DataPropertyName = "D_CASH_SCHET_KASSA"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle91.Format = "dd.MM.yyyy"
        Me.D_CASH_SCHET_KASSA.DefaultCellStyle = DataGridViewCellStyle91
        Me.D_CASH_SCHET_KASSA.HeaderText = "Дата зачисления на счёт в УБ / внесения в кассу наличных средств"
        Me.D_CASH_SCHET_KASSA.Name = "D_CASH_SCHET_KASSA"
        Me.D_CASH_SCHET_KASSA.ReadOnly = True
        Me.D_CASH_SCHET_KASSA.Visible = False
        Me.D_CASH_SCHET_KASSA.Width = 130
        '
        'CASH_PRIZ_OUT
        '
        Me.CASH_PRIZ_OUT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CASH_PRIZ_OUT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CASH_PRIZ_OUT.DataPropertyName = "CASH_PRIZ_OUT"
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.CASH_PRIZ_OUT.DefaultCellStyle = DataGridViewCellStyle92
        Me.CASH_PRIZ_OUT.HeaderText = "Расчёты в наличной форме за пределами РФ"
        Me.CASH_PRIZ_OUT.Name = "CASH_PRIZ_OUT"
        Me.CASH_PRIZ_OUT.ReadOnly = True
        Me.CASH_PRIZ_OUT.Visible = False
        Me.CASH_PRIZ_OUT.Width = 80
        '
        'D_CASH_IMPORT
        '
        Me.D_CASH_IMPORT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CASH_IMPORT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CASH_IMPORT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.D_CASH_IMPORT.DataPropertyName = "D_CASH_IMPORT"
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle93.Format = "dd.MM.yyyy"
        Me.D_CASH_IMPORT.DefaultCellStyle = DataGridViewCellStyle93
        Me.D_CASH_IMPORT.HeaderText = "Дата ввоза наличных средств на территорию РФ"
        Me.D_CASH_IMPORT.Name = "D_CASH_IMPORT"
        Me.D_CASH_IMPORT.ReadOnly = True
        Me.D_CASH_IMPORT.Visible = False
        Me.D_CASH_IMPORT.Width = 90
        '
        'THIRD_PARTY_ID
        '
        Me.THIRD_PARTY_ID.AllowUserToSee = False
        Me.THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.THIRD_PARTY_ID.DataPropertyName = "THIRD_PARTY_ID"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle94
        Me.THIRD_PARTY_ID.HeaderText = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.Name = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.ReadOnly = True
        Me.THIRD_PARTY_ID.Visible = False
        '
        'FrmMDI_OPLATA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.SplitContainerOplata)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_Oplata
        Me.Name = "FrmMDI_OPLATA"
        Me.Text = "Платежи"
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.DocumentsContextMenuFilter.ResumeLayout(False)
        Me.SplitContainerOplata.Panel1.ResumeLayout(False)
        Me.SplitContainerOplata.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerOplata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerOplata.ResumeLayout(False)
        CType(Me.GridOplata, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureTotalSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTotalSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
