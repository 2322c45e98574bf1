Partial Class FrmMDI_SPD
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SPDMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim SPDMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim SPDMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim PDMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim PDMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim SPDMenuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim PDMenuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim PDMenuMassSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim PDMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim PDMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim SPDMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim SPDMenuSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator3 As System.Windows.Forms.ToolStripSeparator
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
        Me.SplitContainerSPD = New System.Windows.Forms.SplitContainer()
        Me.GridSPD = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_138_TEXT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_ROWS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CONTAINS_KOR_ROWS = New BCCAS.Data.GridViewImageColumn()
        Me.FIO_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOL_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO_RES_1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOL_RES_1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.FIO_RES_2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOL_RES_2 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_GUID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UPOLNOMB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UPOLNOMR_ID1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPDContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SPDMenuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDContextMenuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SPDMenuAdd181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuAdd138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuAdd258 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuAddSeparatorPD = New System.Windows.Forms.ToolStripSeparator()
        Me.SPDMenuAddPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SPDMenuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDMenuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.SPDContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCurrentUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterLawOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter258 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterKOR = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridPD = New BCCAS.Data.GridView()
        Me.PDContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.PDMenuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuExclude = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMassExclude = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDMenuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.PD_BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PD_PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UNLOAD_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        SPDMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        SPDMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        SPDMenuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        PDMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        PDMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        SPDMenuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        PDMenuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        PDMenuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        PDMenuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        PDMenuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        SPDMenuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        SPDMenuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.SplitContainerSPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerSPD.Panel1.SuspendLayout()
        Me.SplitContainerSPD.Panel2.SuspendLayout()
        Me.SplitContainerSPD.SuspendLayout()
        CType(Me.GridSPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SPDContextMenu.SuspendLayout()
        Me.SPDContextMenuAdd.SuspendLayout()
        Me.SPDContextMenuFilter.SuspendLayout()
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PDContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SPDMenuSeparator1
        '
        SPDMenuSeparator1.Name = "SPDMenuSeparator1"
        SPDMenuSeparator1.Size = New System.Drawing.Size(328, 6)
        '
        'SPDMenuSeparator2
        '
        SPDMenuSeparator2.Name = "SPDMenuSeparator2"
        SPDMenuSeparator2.Size = New System.Drawing.Size(328, 6)
        '
        'SPDMenuSeparator3
        '
        SPDMenuSeparator3.Name = "SPDMenuSeparator3"
        SPDMenuSeparator3.Size = New System.Drawing.Size(328, 6)
        '
        'PDMenuSeparator1
        '
        PDMenuSeparator1.Name = "PDMenuSeparator1"
        PDMenuSeparator1.Size = New System.Drawing.Size(336, 6)
        '
        'PDMenuSeparator2
        '
        PDMenuSeparator2.Name = "PDMenuSeparator2"
        PDMenuSeparator2.Size = New System.Drawing.Size(336, 6)
        '
        'SPDMenuMassSeparator1
        '
        SPDMenuMassSeparator1.Name = "SPDMenuMassSeparator1"
        SPDMenuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'PDMenuMassSeparator1
        '
        PDMenuMassSeparator1.Name = "PDMenuMassSeparator1"
        PDMenuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'PDMenuMassSeparator2
        '
        PDMenuMassSeparator2.Name = "PDMenuMassSeparator2"
        PDMenuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'PDMenuSeparator3
        '
        PDMenuSeparator3.Name = "PDMenuSeparator3"
        PDMenuSeparator3.Size = New System.Drawing.Size(336, 6)
        '
        'PDMenuSeparator4
        '
        PDMenuSeparator4.Name = "PDMenuSeparator4"
        PDMenuSeparator4.Size = New System.Drawing.Size(336, 6)
        '
        'SPDMenuSeparator4
        '
        SPDMenuSeparator4.Name = "SPDMenuSeparator4"
        SPDMenuSeparator4.Size = New System.Drawing.Size(328, 6)
        '
        'SPDMenuSeparator5
        '
        SPDMenuSeparator5.Name = "SPDMenuSeparator5"
        SPDMenuSeparator5.Size = New System.Drawing.Size(328, 6)
        '
        'menuFilterSeparator1
        '
        menuFilterSeparator1.Name = "menuFilterSeparator1"
        menuFilterSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'menuFilterSeparator2
        '
        menuFilterSeparator2.Name = "menuFilterSeparator2"
        menuFilterSeparator2.Size = New System.Drawing.Size(225, 6)
        '
        'menuFilterSeparator3
        '
        menuFilterSeparator3.Name = "menuFilterSeparator3"
        menuFilterSeparator3.Size = New System.Drawing.Size(225, 6)
        '
        'SplitContainerSPD
        '
        Me.SplitContainerSPD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainerSPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSPD.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerSPD.Name = "SplitContainerSPD"
        Me.SplitContainerSPD.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerSPD.Panel1
        '
        Me.SplitContainerSPD.Panel1.Controls.Add(Me.GridSPD)
        '
        'SplitContainerSPD.Panel2
        '
        Me.SplitContainerSPD.Panel2.Controls.Add(Me.GridPD)
        Me.SplitContainerSPD.Size = New System.Drawing.Size(978, 512)
        Me.SplitContainerSPD.SplitterDistance = 319
        Me.SplitContainerSPD.SplitterWidth = 5
        Me.SplitContainerSPD.TabIndex = 0
        '
        'GridSPD
        '
        Me.GridSPD.AllowUserToAddRows = False
        Me.GridSPD.AllowUserToChooseRows = True
        Me.GridSPD.AllowUserToDeleteRows = False
        Me.GridSPD.AllowUserToOrderColumns = True
        Me.GridSPD.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridSPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridSPD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridSPD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridSPD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridSPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridSPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PS_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.PRIZ_138_TEXT, Me.N_PS, Me.SPR_ID, Me.D_PRED, Me.D_PRED_BANK, Me.D_ACCEPT, Me.N_ROWS, Me.TOTAL_VALK, Me.TOTAL_SUMK, Me.CONTAINS_KOR_ROWS, Me.FIO_BANK, Me.DOL_BANK, Me.FIO_RES_1, Me.DOL_RES_1, Me.FIO_RES_2, Me.DOL_RES_2, Me.DKOR, Me.SPR_GUID, Me.PRIZ_138, Me.D_LOAD, Me.D_AUTHORISE, Me.UPOLNOMB_ID, Me.UPOLNOMR_ID1})
        Me.GridSPD.ContextMenuStrip = Me.SPDContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridSPD.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridSPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSPD.Legend = Nothing
        Me.GridSPD.Location = New System.Drawing.Point(0, 0)
        Me.GridSPD.Name = "GridSPD"
        Me.GridSPD.ReadOnly = True
        Me.GridSPD.RowHeadersVisible = False
        Me.GridSPD.RowHeadersWidth = 45
        Me.GridSPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridSPD.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridSPD.RowTemplate.Height = 19
        Me.GridSPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSPD.Size = New System.Drawing.Size(978, 319)
        Me.GridSPD.TabIndex = 1
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle5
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle7
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle8
        Me.PR_CLOSE.HeaderText = "Документ закрыт для редактирования"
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
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle9
        Me.PR_LOAD.HeaderText = "Документ загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'PRIZ_138_TEXT
        '
        Me.PRIZ_138_TEXT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_138_TEXT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138_TEXT.DataPropertyName = "PRIZ_138_TEXT"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.DefaultCellStyle = DataGridViewCellStyle10
        Me.PRIZ_138_TEXT.HeaderText = "Нормативный правовой акт Банка России"
        Me.PRIZ_138_TEXT.Name = "PRIZ_138_TEXT"
        Me.PRIZ_138_TEXT.ReadOnly = True
        Me.PRIZ_138_TEXT.Width = 90
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle11
        Me.N_PS.HeaderText = "Номер УК ( ПС )"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 143
        '
        'SPR_ID
        '
        Me.SPR_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.SPR_ID.HeaderText = "Номер справки"
        Me.SPR_ID.IsPrimaryKey = True
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Width = 60
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle13
        Me.D_PRED.HeaderText = "Дата заполнения справки"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.Width = 81
        '
        'D_PRED_BANK
        '
        Me.D_PRED_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        Me.D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle14
        Me.D_PRED_BANK.HeaderText = "Дата представления справки"
        Me.D_PRED_BANK.Name = "D_PRED_BANK"
        Me.D_PRED_BANK.ReadOnly = True
        Me.D_PRED_BANK.Width = 98
        '
        'D_ACCEPT
        '
        Me.D_ACCEPT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_ACCEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_ACCEPT.HeaderText = "Дата принятия справки"
        Me.D_ACCEPT.Name = "D_ACCEPT"
        Me.D_ACCEPT.ReadOnly = True
        Me.D_ACCEPT.Width = 79
        '
        'N_ROWS
        '
        Me.N_ROWS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_ROWS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_ROWS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_ROWS.DataPropertyName = "N_ROWS"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_ROWS.DefaultCellStyle = DataGridViewCellStyle16
        Me.N_ROWS.HeaderText = "Количество строк"
        Me.N_ROWS.Name = "N_ROWS"
        Me.N_ROWS.ReadOnly = True
        Me.N_ROWS.Width = 78
        '
        'TOTAL_VALK
        '
        Me.TOTAL_VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TOTAL_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TOTAL_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK.DataPropertyName = "TOTAL_VALK"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TOTAL_VALK.DefaultCellStyle = DataGridViewCellStyle17
        Me.TOTAL_VALK.HeaderText = "Код валюты контракта (договора)"
        Me.TOTAL_VALK.Name = "TOTAL_VALK"
        Me.TOTAL_VALK.ReadOnly = True
        Me.TOTAL_VALK.ToolTipText = "Заполняется, если код валюты контракта (договора) является одинаковым для всех ст" &
    "рок в СПД"
        Me.TOTAL_VALK.Width = 98
        '
        'TOTAL_SUMK
        '
        Me.TOTAL_SUMK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TOTAL_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericString
        Me.TOTAL_SUMK.DataPropertyName = "TOTAL_SUMK"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        Me.TOTAL_SUMK.DefaultCellStyle = DataGridViewCellStyle18
        Me.TOTAL_SUMK.HeaderText = "Общая сумма в валюте контракта (договора)"
        Me.TOTAL_SUMK.Name = "TOTAL_SUMK"
        Me.TOTAL_SUMK.ReadOnly = True
        Me.TOTAL_SUMK.ToolTipText = "Заполняется, если код валюты контракта (договора) является одинаковым для всех ст" &
    "рок в СПД"
        Me.TOTAL_SUMK.Width = 128
        '
        'CONTAINS_KOR_ROWS
        '
        Me.CONTAINS_KOR_ROWS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CONTAINS_KOR_ROWS.DataPropertyName = "CONTAINS_KOR_ROWS"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = Nothing
        Me.CONTAINS_KOR_ROWS.DefaultCellStyle = DataGridViewCellStyle19
        Me.CONTAINS_KOR_ROWS.HeaderText = "Содержит строки с корректировкой"
        Me.CONTAINS_KOR_ROWS.Image = My.Resources.Resources.img_Check_16x16
        Me.CONTAINS_KOR_ROWS.Name = "CONTAINS_KOR_ROWS"
        Me.CONTAINS_KOR_ROWS.ReadOnly = True
        Me.CONTAINS_KOR_ROWS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CONTAINS_KOR_ROWS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CONTAINS_KOR_ROWS.Width = 114
        '
        'FIO_BANK
        '
        Me.FIO_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_BANK.DataPropertyName = "FIO_BANK"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_BANK.DefaultCellStyle = DataGridViewCellStyle20
        Me.FIO_BANK.HeaderText = "ФИО уполномоченного лица банка"
        Me.FIO_BANK.Name = "FIO_BANK"
        Me.FIO_BANK.ReadOnly = True
        Me.FIO_BANK.Width = 210
        '
        'DOL_BANK
        '
        Me.DOL_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOL_BANK.DataPropertyName = "DOL_BANK"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_BANK.DefaultCellStyle = DataGridViewCellStyle21
        Me.DOL_BANK.HeaderText = "Должность уполномоченного лица банка"
        Me.DOL_BANK.Name = "DOL_BANK"
        Me.DOL_BANK.ReadOnly = True
        Me.DOL_BANK.Width = 210
        '
        'FIO_RES_1
        '
        Me.FIO_RES_1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_RES_1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_RES_1.DataPropertyName = "FIO_RES_1"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_RES_1.DefaultCellStyle = DataGridViewCellStyle22
        Me.FIO_RES_1.HeaderText = "ФИО уполномоченного лица резидента, наделенного правом первой подписи"
        Me.FIO_RES_1.Name = "FIO_RES_1"
        Me.FIO_RES_1.ReadOnly = True
        Me.FIO_RES_1.Width = 210
        '
        'DOL_RES_1
        '
        Me.DOL_RES_1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_RES_1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOL_RES_1.DataPropertyName = "DOL_RES_1"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_RES_1.DefaultCellStyle = DataGridViewCellStyle23
        Me.DOL_RES_1.HeaderText = "Должность уполномоченного лица резидента, наделенного правом первой подписи"
        Me.DOL_RES_1.Name = "DOL_RES_1"
        Me.DOL_RES_1.ReadOnly = True
        Me.DOL_RES_1.Width = 210
        '
        'FIO_RES_2
        '
        Me.FIO_RES_2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_RES_2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_RES_2.DataPropertyName = "FIO_RES_2"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_RES_2.DefaultCellStyle = DataGridViewCellStyle24
        Me.FIO_RES_2.HeaderText = "ФИО уполномоченного лица резидента, наделенного правом второй подписи"
        Me.FIO_RES_2.Name = "FIO_RES_2"
        Me.FIO_RES_2.ReadOnly = True
        Me.FIO_RES_2.Width = 210
        '
        'DOL_RES_2
        '
        Me.DOL_RES_2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_RES_2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOL_RES_2.DataPropertyName = "DOL_RES_2"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_RES_2.DefaultCellStyle = DataGridViewCellStyle25
        Me.DOL_RES_2.HeaderText = "Должность уполномоченного лица резидента, наделенного правом второй подписи"
        Me.DOL_RES_2.Name = "DOL_RES_2"
        Me.DOL_RES_2.ReadOnly = True
        Me.DOL_RES_2.Width = 210
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle26
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 110
        '
        'SPR_GUID
        '
        Me.SPR_GUID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_GUID.DataPropertyName = "SPR_GUID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.DefaultCellStyle = DataGridViewCellStyle27
        Me.SPR_GUID.HeaderText = "Уникальный идентификатор СПД"
        Me.SPR_GUID.Name = "SPR_GUID"
        Me.SPR_GUID.ReadOnly = True
        Me.SPR_GUID.Visible = False
        Me.SPR_GUID.Width = 260
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle28
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        Me.PRIZ_138.Width = 129
        '
        'D_LOAD
        '
        Me.D_LOAD.AllowUserToSee = False
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle29
        Me.D_LOAD.HeaderText = "D_LOAD"
        Me.D_LOAD.Name = "D_LOAD"
        Me.D_LOAD.ReadOnly = True
        Me.D_LOAD.Visible = False
        '
        'D_AUTHORISE
        '
        Me.D_AUTHORISE.AllowUserToSee = False
        Me.D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle30
        Me.D_AUTHORISE.HeaderText = "D_AUTHORISE"
        Me.D_AUTHORISE.Name = "D_AUTHORISE"
        Me.D_AUTHORISE.ReadOnly = True
        Me.D_AUTHORISE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_AUTHORISE.Visible = False
        '
        'UPOLNOMB_ID
        '
        Me.UPOLNOMB_ID.AllowUserToSee = False
        Me.UPOLNOMB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPOLNOMB_ID.DataPropertyName = "UPOLNOMB_ID"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.DefaultCellStyle = DataGridViewCellStyle31
        Me.UPOLNOMB_ID.HeaderText = "UPOLNOMB_ID"
        Me.UPOLNOMB_ID.Name = "UPOLNOMB_ID"
        Me.UPOLNOMB_ID.ReadOnly = True
        Me.UPOLNOMB_ID.Visible = False
        '
        'UPOLNOMR_ID1
        '
        Me.UPOLNOMR_ID1.AllowUserToSee = False
        Me.UPOLNOMR_ID1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMR_ID1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPOLNOMR_ID1.DataPropertyName = "UPOLNOMR_ID1"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMR_ID1.DefaultCellStyle = DataGridViewCellStyle32
        Me.UPOLNOMR_ID1.HeaderText = "UPOLNOMR_ID1"
        Me.UPOLNOMR_ID1.Name = "UPOLNOMR_ID1"
        Me.UPOLNOMR_ID1.ReadOnly = True
        Me.UPOLNOMR_ID1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.UPOLNOMR_ID1.Visible = False
        '
        'SPDContextMenu
        '
        Me.SPDContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SPDMenuAdd, Me.SPDMenuEdit, Me.SPDMenuDelete, SPDMenuSeparator1, Me.SPDMenuLock, Me.SPDMenuAuthorisation, SPDMenuSeparator2, Me.SPDMenuMass, SPDMenuSeparator3, Me.SPDMenuView, Me.SPDMenuPrint, SPDMenuSeparator4, Me.SPDMenuCopyValue, Me.SPDMenuSearch, SPDMenuSeparator5, Me.SPDMenuFilter})
        Me.SPDContextMenu.Name = "contextMenu"
        Me.SPDContextMenu.Size = New System.Drawing.Size(332, 276)
        '
        'SPDMenuAdd
        '
        Me.SPDMenuAdd.DropDown = Me.SPDContextMenuAdd
        Me.SPDMenuAdd.Name = "SPDMenuAdd"
        Me.SPDMenuAdd.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuAdd.Text = "Добавить справку"
        '
        'SPDContextMenuAdd
        '
        Me.SPDContextMenuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SPDMenuAdd181, Me.SPDMenuAdd138, Me.SPDMenuAdd258, Me.SPDMenuAddSeparatorPD, Me.SPDMenuAddPD})
        Me.SPDContextMenuAdd.Name = "SPDContextMenuAdd"
        Me.SPDContextMenuAdd.OwnerItem = Me.SPDMenuAdd
        Me.SPDContextMenuAdd.Size = New System.Drawing.Size(284, 98)
        '
        'SPDMenuAdd181
        '
        Me.SPDMenuAdd181.Name = "SPDMenuAdd181"
        Me.SPDMenuAdd181.Size = New System.Drawing.Size(283, 22)
        Me.SPDMenuAdd181.Text = "Справка по форме Инструкции 181-И"
        '
        'SPDMenuAdd138
        '
        Me.SPDMenuAdd138.Name = "SPDMenuAdd138"
        Me.SPDMenuAdd138.Size = New System.Drawing.Size(283, 22)
        Me.SPDMenuAdd138.Text = "Справка по форме Инструкции 138-И"
        '
        'SPDMenuAdd258
        '
        Me.SPDMenuAdd258.Name = "SPDMenuAdd258"
        Me.SPDMenuAdd258.Size = New System.Drawing.Size(283, 22)
        Me.SPDMenuAdd258.Text = "Справка по форме Положения 258-П"
        '
        'SPDMenuAddSeparatorPD
        '
        Me.SPDMenuAddSeparatorPD.Name = "SPDMenuAddSeparatorPD"
        Me.SPDMenuAddSeparatorPD.Size = New System.Drawing.Size(280, 6)
        '
        'SPDMenuAddPD
        '
        Me.SPDMenuAddPD.Name = "SPDMenuAddPD"
        Me.SPDMenuAddPD.Size = New System.Drawing.Size(283, 22)
        Me.SPDMenuAddPD.Text = "Документ в текущую справку"
        '
        'SPDMenuEdit
        '
        Me.SPDMenuEdit.Name = "SPDMenuEdit"
        Me.SPDMenuEdit.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuEdit.Text = "Изменить справку (текущую строку)"
        '
        'SPDMenuDelete
        '
        Me.SPDMenuDelete.Name = "SPDMenuDelete"
        Me.SPDMenuDelete.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuDelete.Text = "Удалить справку"
        '
        'SPDMenuLock
        '
        Me.SPDMenuLock.Name = "SPDMenuLock"
        Me.SPDMenuLock.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuLock.Text = "Открыть/закрыть справку для редактирования"
        '
        'SPDMenuAuthorisation
        '
        Me.SPDMenuAuthorisation.Name = "SPDMenuAuthorisation"
        Me.SPDMenuAuthorisation.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuAuthorisation.Text = "Авторизовать/отменить справку"
        '
        'SPDMenuMass
        '
        Me.SPDMenuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SPDMenuMassDelete, SPDMenuMassSeparator1, Me.SPDMenuMassUnlock, Me.SPDMenuMassLock, Me.SPDMenuMassSeparator2, Me.SPDMenuMassAuthorisation, Me.SPDMenuMassUnauthorisation})
        Me.SPDMenuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.SPDMenuMass.Name = "SPDMenuMass"
        Me.SPDMenuMass.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuMass.Text = "Операции с выбранными объектами"
        '
        'SPDMenuMassDelete
        '
        Me.SPDMenuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.SPDMenuMassDelete.Name = "SPDMenuMassDelete"
        Me.SPDMenuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.SPDMenuMassDelete.Text = "Удалить"
        '
        'SPDMenuMassUnlock
        '
        Me.SPDMenuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.SPDMenuMassUnlock.Name = "SPDMenuMassUnlock"
        Me.SPDMenuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.SPDMenuMassUnlock.Text = "Открыть для редактирования"
        '
        'SPDMenuMassLock
        '
        Me.SPDMenuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.SPDMenuMassLock.Name = "SPDMenuMassLock"
        Me.SPDMenuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.SPDMenuMassLock.Text = "Закрыть для редактирования"
        '
        'SPDMenuMassSeparator2
        '
        Me.SPDMenuMassSeparator2.Name = "SPDMenuMassSeparator2"
        Me.SPDMenuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'SPDMenuMassAuthorisation
        '
        Me.SPDMenuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.SPDMenuMassAuthorisation.Name = "SPDMenuMassAuthorisation"
        Me.SPDMenuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.SPDMenuMassAuthorisation.Text = "Авторизовать"
        '
        'SPDMenuMassUnauthorisation
        '
        Me.SPDMenuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.SPDMenuMassUnauthorisation.Name = "SPDMenuMassUnauthorisation"
        Me.SPDMenuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.SPDMenuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'SPDMenuView
        '
        Me.SPDMenuView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SPDMenuView.Name = "SPDMenuView"
        Me.SPDMenuView.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuView.Text = "Просмотр справки"
        '
        'SPDMenuPrint
        '
        Me.SPDMenuPrint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SPDMenuPrint.Name = "SPDMenuPrint"
        Me.SPDMenuPrint.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuPrint.Text = "Печать справки"
        '
        'SPDMenuCopyValue
        '
        Me.SPDMenuCopyValue.Name = "SPDMenuCopyValue"
        Me.SPDMenuCopyValue.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'SPDMenuSearch
        '
        Me.SPDMenuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SPDMenuSearch.Name = "SPDMenuSearch"
        Me.SPDMenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.SPDMenuSearch.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuSearch.Text = "Поиск"
        '
        'SPDMenuFilter
        '
        Me.SPDMenuFilter.DropDown = Me.SPDContextMenuFilter
        Me.SPDMenuFilter.Name = "SPDMenuFilter"
        Me.SPDMenuFilter.Size = New System.Drawing.Size(331, 22)
        Me.SPDMenuFilter.Text = "Фильтр"
        '
        'SPDContextMenuFilter
        '
        Me.SPDContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, menuFilterSeparator1, Me.menuFilterCurrentUK, ToolStripSeparator1, Me.menuFilterLawOptions, menuFilterSeparator2, Me.menuFilterKOR, menuFilterSeparator3, Me.menuFilterNoAuthorise})
        Me.SPDContextMenuFilter.Name = "ContextMenuFilter"
        Me.SPDContextMenuFilter.OwnerItem = Me.SPDMenuFilter
        Me.SPDContextMenuFilter.Size = New System.Drawing.Size(229, 138)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(228, 22)
        Me.menuFilterAll.Text = "Все справки"
        '
        'menuFilterCurrentUK
        '
        Me.menuFilterCurrentUK.Name = "menuFilterCurrentUK"
        Me.menuFilterCurrentUK.Size = New System.Drawing.Size(228, 22)
        Me.menuFilterCurrentUK.Text = "Справки по текущему УК"
        '
        'menuFilterLawOptions
        '
        Me.menuFilterLawOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilter181, Me.menuFilter138, Me.menuFilter258})
        Me.menuFilterLawOptions.Name = "menuFilterLawOptions"
        Me.menuFilterLawOptions.Size = New System.Drawing.Size(228, 22)
        Me.menuFilterLawOptions.Text = "Справки по форме"
        '
        'menuFilter181
        '
        Me.menuFilter181.Name = "menuFilter181"
        Me.menuFilter181.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter181.Text = "Инструкция 181-И"
        '
        'menuFilter138
        '
        Me.menuFilter138.Name = "menuFilter138"
        Me.menuFilter138.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter138.Text = "Инструкция 138-И"
        '
        'menuFilter258
        '
        Me.menuFilter258.Name = "menuFilter258"
        Me.menuFilter258.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter258.Text = "Положение 258-П"
        '
        'menuFilterKOR
        '
        Me.menuFilterKOR.Name = "menuFilterKOR"
        Me.menuFilterKOR.Size = New System.Drawing.Size(228, 22)
        Me.menuFilterKOR.Text = "Справки с корректировкой"
        '
        'menuFilterNoAuthorise
        '
        Me.menuFilterNoAuthorise.Name = "menuFilterNoAuthorise"
        Me.menuFilterNoAuthorise.Size = New System.Drawing.Size(228, 22)
        Me.menuFilterNoAuthorise.Text = "Справки неавторизованные"
        '
        'GridPD
        '
        Me.GridPD.AllowUserToAddRows = False
        Me.GridPD.AllowUserToChooseRows = True
        Me.GridPD.AllowUserToDeleteRows = False
        Me.GridPD.AllowUserToOrderColumns = True
        Me.GridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.LightGray
        Me.GridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.GridPD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridPD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle34.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle34.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle34
        Me.GridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_BANK_ID, Me.PD_RESIDENT_ID, Me.PD_ID, Me.PD_PR_CLOSE, Me.PD_PR_LOAD, Me.NPP, Me.N_GTD, Me.D_DOC, Me.KODD, Me.DIRECTION, Me.TYPE, Me.VALP, Me.SUMP, Me.SUMP_OZHID, Me.VALK, Me.SUMK, Me.SUMK_OZHID, Me.PRIZ_POST, Me.D_OZHID, Me.KODS, Me.KOR, Me.D_SPR_PREV, Me.N_KOR, Me.D_IZM_FOR_KOR, Me.PRIM_VBK, Me.PR_N_RAZDEL_VBK, Me.PR_NOT_CALC, Me.PR_NOT_SALDO, Me.PRIM_VBK_GR12, Me.LAST_D_LOAD_GTD, Me.KOR_GTD, Me.N_KOR_GTD, Me.PRIM, Me.KONTR_SROK, Me.PR_911, Me.PR_134, Me.PR_PDT, Me.PR_PERERAB, Me.D_VVOZ_TOV, Me.D_PRED_TAX, Me.D_TAX, Me.D_PRED_STAT, Me.PD_D_LOAD, Me.PD_D_AUTHORISE, Me.U_ISB_ID, Me.D_UNLOAD_SELNEZO, Me.SPR_ID_SELNEZO, Me.NPP_SELNEZO, Me.UNI_ID, Me.THIRD_PARTY_ID})
        Me.GridPD.ContextMenuStrip = Me.PDContextMenu
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPD.DefaultCellStyle = DataGridViewCellStyle35
        Me.GridPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPD.Legend = Nothing
        Me.GridPD.Location = New System.Drawing.Point(0, 0)
        Me.GridPD.Name = "GridPD"
        Me.GridPD.ReadOnly = True
        Me.GridPD.RowHeadersVisible = False
        Me.GridPD.RowHeadersWidth = 45
        Me.GridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridPD.RowsDefaultCellStyle = DataGridViewCellStyle36
        Me.GridPD.RowTemplate.Height = 19
        Me.GridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPD.Size = New System.Drawing.Size(978, 188)
        Me.GridPD.TabIndex = 2
        '
        'PDContextMenu
        '
        Me.PDContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDMenuAdd, Me.PDMenuEdit, Me.PDMenuExclude, Me.PDMenuDelete, PDMenuSeparator1, Me.PDMenuLock, Me.PDMenuAuthorisation, PDMenuSeparator2, Me.PDMenuMass, PDMenuSeparator3, Me.PDMenuCopyValue, Me.PDMenuSearch, PDMenuSeparator4, Me.PDMenuLog})
        Me.PDContextMenu.Name = "contextMenu"
        Me.PDContextMenu.Size = New System.Drawing.Size(340, 248)
        '
        'PDMenuAdd
        '
        Me.PDMenuAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PDMenuAdd.Name = "PDMenuAdd"
        Me.PDMenuAdd.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuAdd.Text = "Добавить документ в справку"
        '
        'PDMenuEdit
        '
        Me.PDMenuEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.PDMenuEdit.Name = "PDMenuEdit"
        Me.PDMenuEdit.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuEdit.Text = "Изменить документ"
        '
        'PDMenuExclude
        '
        Me.PDMenuExclude.Name = "PDMenuExclude"
        Me.PDMenuExclude.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuExclude.Text = "Исключить документ из справки"
        '
        'PDMenuDelete
        '
        Me.PDMenuDelete.Name = "PDMenuDelete"
        Me.PDMenuDelete.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuDelete.Text = "Удалить документ"
        '
        'PDMenuLock
        '
        Me.PDMenuLock.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.PDMenuLock.Name = "PDMenuLock"
        Me.PDMenuLock.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuLock.Text = "Открыть/закрыть документ для редактирования"
        '
        'PDMenuAuthorisation
        '
        Me.PDMenuAuthorisation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.PDMenuAuthorisation.Name = "PDMenuAuthorisation"
        Me.PDMenuAuthorisation.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuAuthorisation.Text = "Авторизовать/отменить документ"
        '
        'PDMenuMass
        '
        Me.PDMenuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDMenuMassExclude, Me.PDMenuMassDelete, PDMenuMassSeparator1, Me.PDMenuMassUnlock, Me.PDMenuMassLock, PDMenuMassSeparator2, Me.PDMenuMassAuthorisation, Me.PDMenuMassUnauthorisation})
        Me.PDMenuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.PDMenuMass.Name = "PDMenuMass"
        Me.PDMenuMass.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuMass.Text = "Операции с выбранными объектами"
        '
        'PDMenuMassExclude
        '
        Me.PDMenuMassExclude.Name = "PDMenuMassExclude"
        Me.PDMenuMassExclude.Size = New System.Drawing.Size(235, 22)
        Me.PDMenuMassExclude.Text = "Исключить из справки"
        '
        'PDMenuMassDelete
        '
        Me.PDMenuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.PDMenuMassDelete.Name = "PDMenuMassDelete"
        Me.PDMenuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.PDMenuMassDelete.Text = "Удалить"
        '
        'PDMenuMassUnlock
        '
        Me.PDMenuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.PDMenuMassUnlock.Name = "PDMenuMassUnlock"
        Me.PDMenuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.PDMenuMassUnlock.Text = "Открыть для редактирования"
        '
        'PDMenuMassLock
        '
        Me.PDMenuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.PDMenuMassLock.Name = "PDMenuMassLock"
        Me.PDMenuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.PDMenuMassLock.Text = "Закрыть для редактирования"
        '
        'PDMenuMassAuthorisation
        '
        Me.PDMenuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.PDMenuMassAuthorisation.Name = "PDMenuMassAuthorisation"
        Me.PDMenuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.PDMenuMassAuthorisation.Text = "Авторизовать"
        '
        'PDMenuMassUnauthorisation
        '
        Me.PDMenuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.PDMenuMassUnauthorisation.Name = "PDMenuMassUnauthorisation"
        Me.PDMenuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.PDMenuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'PDMenuCopyValue
        '
        Me.PDMenuCopyValue.Name = "PDMenuCopyValue"
        Me.PDMenuCopyValue.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'PDMenuSearch
        '
        Me.PDMenuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.PDMenuSearch.Name = "PDMenuSearch"
        Me.PDMenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.PDMenuSearch.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuSearch.Text = "Поиск"
        '
        'PDMenuLog
        '
        Me.PDMenuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.PDMenuLog.Name = "PDMenuLog"
        Me.PDMenuLog.Size = New System.Drawing.Size(339, 22)
        Me.PDMenuLog.Text = "Журнал событий"
        '
        'Progress
        '
        Me.Progress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Progress.Location = New System.Drawing.Point(0, 0)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(978, 1)
        Me.Progress.Step = 1
        Me.Progress.TabIndex = 14
        Me.Progress.Visible = False
        '
        'PD_BANK_ID
        '
        Me.PD_BANK_ID.AllowUserToSee = False
        Me.PD_BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_BANK_ID.DefaultCellStyle = DataGridViewCellStyle37
        Me.PD_BANK_ID.HeaderText = "PD_BANK_ID"
        Me.PD_BANK_ID.IsPrimaryKey = True
        Me.PD_BANK_ID.Name = "PD_BANK_ID"
        Me.PD_BANK_ID.ReadOnly = True
        Me.PD_BANK_ID.Visible = False
        '
        'PD_RESIDENT_ID
        '
        Me.PD_RESIDENT_ID.AllowUserToSee = False
        Me.PD_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle38
        Me.PD_RESIDENT_ID.HeaderText = "PD_RESIDENT_ID"
        Me.PD_RESIDENT_ID.IsPrimaryKey = True
        Me.PD_RESIDENT_ID.Name = "PD_RESIDENT_ID"
        Me.PD_RESIDENT_ID.ReadOnly = True
        Me.PD_RESIDENT_ID.Visible = False
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle39
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        Me.PD_ID.Width = 60
        '
        'PD_PR_CLOSE
        '
        Me.PD_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_PR_CLOSE.ColumnHeaderVisible = False
        Me.PD_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = Nothing
        Me.PD_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle40
        Me.PD_PR_CLOSE.HeaderText = "Документ закрыт для редактирования"
        Me.PD_PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PD_PR_CLOSE.Name = "PD_PR_CLOSE"
        Me.PD_PR_CLOSE.ReadOnly = True
        Me.PD_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PD_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PD_PR_CLOSE.Width = 30
        '
        'PD_PR_LOAD
        '
        Me.PD_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_PR_LOAD.ColumnHeaderVisible = False
        Me.PD_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.NullValue = Nothing
        Me.PD_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle41
        Me.PD_PR_LOAD.HeaderText = "Документ загружен из АБС"
        Me.PD_PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PD_PR_LOAD.Name = "PD_PR_LOAD"
        Me.PD_PR_LOAD.ReadOnly = True
        Me.PD_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PD_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PD_PR_LOAD.Width = 30
        '
        'NPP
        '
        Me.NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle42
        Me.NPP.HeaderText = "Номер строки"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 60
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle43
        Me.N_GTD.HeaderText = "Номер документа"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 150
        '
        'D_DOC
        '
        Me.D_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle44
        Me.D_DOC.HeaderText = "Дата документа"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 80
        '
        'KODD
        '
        Me.KODD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle45
        Me.KODD.HeaderText = "Код вида документа"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 72
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle46
        Me.DIRECTION.HeaderText = "Детализация ПД"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Visible = False
        Me.DIRECTION.Width = 87
        '
        'TYPE
        '
        Me.TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE.DataPropertyName = "TYPE"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle47
        Me.TYPE.HeaderText = "Детализация ПД для смешанных контрактов"
        Me.TYPE.Name = "TYPE"
        Me.TYPE.ReadOnly = True
        Me.TYPE.Visible = False
        Me.TYPE.Width = 122
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle48
        Me.VALP.HeaderText = "Код валюты документа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 81
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericString
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle49
        Me.SUMP.HeaderText = "Сумма в валюте документа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'SUMP_OZHID
        '
        Me.SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericString
        Me.SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle50.Format = "N2"
        Me.SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle50
        Me.SUMP_OZHID.HeaderText = "Сумма в валюте документа по признаку 2 или 3"
        Me.SUMP_OZHID.Name = "SUMP_OZHID"
        Me.SUMP_OZHID.ReadOnly = True
        Me.SUMP_OZHID.Width = 123
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle51
        Me.VALK.HeaderText = "Код валюты контракта (договора)"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 97
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericString
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle52.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle52
        Me.SUMK.HeaderText = "Сумма в валюте контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 120
        '
        'SUMK_OZHID
        '
        Me.SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericString
        Me.SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle53.Format = "N2"
        Me.SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle53
        Me.SUMK_OZHID.HeaderText = "Сумма в валюте контракта (договора) по признаку 2 или 3"
        Me.SUMK_OZHID.Name = "SUMK_OZHID"
        Me.SUMK_OZHID.ReadOnly = True
        Me.SUMK_OZHID.Width = 150
        '
        'PRIZ_POST
        '
        Me.PRIZ_POST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle54
        Me.PRIZ_POST.HeaderText = "Признак поставки"
        Me.PRIZ_POST.Name = "PRIZ_POST"
        Me.PRIZ_POST.ReadOnly = True
        Me.PRIZ_POST.Width = 63
        '
        'D_OZHID
        '
        Me.D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle55.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle55
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 88
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle56
        Me.KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 118
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle57
        Me.KOR.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.HeaderText = "Признак корректировки"
        Me.KOR.Image = My.Resources.Resources.img_Check_16x16
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KOR.Width = 97
        '
        'D_SPR_PREV
        '
        Me.D_SPR_PREV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_SPR_PREV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR_PREV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR_PREV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_SPR_PREV.DataPropertyName = "D_SPR_PREV"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.Format = "dd.MM.yyyy"
        Me.D_SPR_PREV.DefaultCellStyle = DataGridViewCellStyle58
        Me.D_SPR_PREV.HeaderText = "Дата ранее принятой СПД"
        Me.D_SPR_PREV.Name = "D_SPR_PREV"
        Me.D_SPR_PREV.ReadOnly = True
        Me.D_SPR_PREV.Width = 92
        '
        'N_KOR
        '
        Me.N_KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle59
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'D_IZM_FOR_KOR
        '
        Me.D_IZM_FOR_KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_IZM_FOR_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_IZM_FOR_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_IZM_FOR_KOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_IZM_FOR_KOR.DataPropertyName = "D_IZM_FOR_KOR"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.Format = "dd.MM.yyyy"
        Me.D_IZM_FOR_KOR.DefaultCellStyle = DataGridViewCellStyle60
        Me.D_IZM_FOR_KOR.HeaderText = "Дата документа-основания корректировки ПД"
        Me.D_IZM_FOR_KOR.Name = "D_IZM_FOR_KOR"
        Me.D_IZM_FOR_KOR.ReadOnly = True
        Me.D_IZM_FOR_KOR.Visible = False
        Me.D_IZM_FOR_KOR.Width = 131
        '
        'PRIM_VBK
        '
        Me.PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle61
        Me.PRIM_VBK.HeaderText = "Примечание"
        Me.PRIM_VBK.Name = "PRIM_VBK"
        Me.PRIM_VBK.ReadOnly = True
        Me.PRIM_VBK.Width = 165
        '
        'PR_N_RAZDEL_VBK
        '
        Me.PR_N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_N_RAZDEL_VBK.DataPropertyName = "PR_N_RAZDEL_VBK"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle62
        Me.PR_N_RAZDEL_VBK.HeaderText = "Номер подраздела в ВБК"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Width = 75
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.NullValue = Nothing
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle63
        Me.PR_NOT_CALC.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.HeaderText = "Не отображать в ВБК"
        Me.PR_NOT_CALC.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_NOT_CALC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_NOT_CALC.Width = 96
        '
        'PR_NOT_SALDO
        '
        Me.PR_NOT_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_NOT_SALDO.DataPropertyName = "PR_NOT_SALDO"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.NullValue = Nothing
        Me.PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle64
        Me.PR_NOT_SALDO.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.HeaderText = "Не использовать в расчётах ВБК"
        Me.PR_NOT_SALDO.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_NOT_SALDO.Name = "PR_NOT_SALDO"
        Me.PR_NOT_SALDO.ReadOnly = True
        Me.PR_NOT_SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_NOT_SALDO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_NOT_SALDO.Width = 112
        '
        'PRIM_VBK_GR12
        '
        Me.PRIM_VBK_GR12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK_GR12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK_GR12.DataPropertyName = "PRIM_VBK_GR12"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK_GR12.DefaultCellStyle = DataGridViewCellStyle65
        Me.PRIM_VBK_GR12.HeaderText = "Дополнительная информация по ДТ"
        Me.PRIM_VBK_GR12.Name = "PRIM_VBK_GR12"
        Me.PRIM_VBK_GR12.ReadOnly = True
        Me.PRIM_VBK_GR12.Width = 205
        '
        'LAST_D_LOAD_GTD
        '
        Me.LAST_D_LOAD_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_LOAD_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_LOAD_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_LOAD_GTD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.LAST_D_LOAD_GTD.DataPropertyName = "LAST_D_LOAD_GTD"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle66.Format = "dd.MM.yyyy"
        Me.LAST_D_LOAD_GTD.DefaultCellStyle = DataGridViewCellStyle66
        Me.LAST_D_LOAD_GTD.HeaderText = "Дата загрузки ДТ из ФТС России"
        Me.LAST_D_LOAD_GTD.Name = "LAST_D_LOAD_GTD"
        Me.LAST_D_LOAD_GTD.ReadOnly = True
        Me.LAST_D_LOAD_GTD.Width = 107
        '
        'KOR_GTD
        '
        Me.KOR_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR_GTD.DataPropertyName = "KOR_GTD"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle67.NullValue = Nothing
        Me.KOR_GTD.DefaultCellStyle = DataGridViewCellStyle67
        Me.KOR_GTD.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR_GTD.HeaderText = "Признак изменения ДТ со стороны ФТС"
        Me.KOR_GTD.Image = My.Resources.Resources.img_Check_16x16
        Me.KOR_GTD.Name = "KOR_GTD"
        Me.KOR_GTD.ReadOnly = True
        Me.KOR_GTD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR_GTD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KOR_GTD.Width = 118
        '
        'N_KOR_GTD
        '
        Me.N_KOR_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KOR_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR_GTD.DataPropertyName = "N_KOR_GTD"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR_GTD.DefaultCellStyle = DataGridViewCellStyle68
        Me.N_KOR_GTD.HeaderText = "Порядковый номер корректировки со стороны ФТС"
        Me.N_KOR_GTD.Name = "N_KOR_GTD"
        Me.N_KOR_GTD.ReadOnly = True
        Me.N_KOR_GTD.Width = 140
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle69
        Me.PRIM.HeaderText = "Особые отметки банка"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 174
        '
        'KONTR_SROK
        '
        Me.KONTR_SROK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KONTR_SROK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KONTR_SROK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KONTR_SROK.DataPropertyName = "KONTR_SROK"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KONTR_SROK.DefaultCellStyle = DataGridViewCellStyle70
        Me.KONTR_SROK.HeaderText = "Контрактный срок"
        Me.KONTR_SROK.Name = "KONTR_SROK"
        Me.KONTR_SROK.ReadOnly = True
        Me.KONTR_SROK.Visible = False
        Me.KONTR_SROK.Width = 90
        '
        'PR_911
        '
        Me.PR_911.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_911.DataPropertyName = "PR_911"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.NullValue = Nothing
        Me.PR_911.DefaultCellStyle = DataGridViewCellStyle71
        Me.PR_911.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.HeaderText = "Оформлен на основании пункта 8.1.1 181-И"
        Me.PR_911.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_911.Name = "PR_911"
        Me.PR_911.ReadOnly = True
        Me.PR_911.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_911.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_911.Width = 128
        '
        'PR_134
        '
        Me.PR_134.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_134.DataPropertyName = "PR_134"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.NullValue = Nothing
        Me.PR_134.DefaultCellStyle = DataGridViewCellStyle72
        Me.PR_134.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.HeaderText = "Оформлен на основании пункта 11.3 181-И"
        Me.PR_134.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_134.Name = "PR_134"
        Me.PR_134.ReadOnly = True
        Me.PR_134.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_134.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_134.Width = 125
        '
        'PR_PDT
        '
        Me.PR_PDT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PDT.DataPropertyName = "PR_PDT"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle73.NullValue = Nothing
        Me.PR_PDT.DefaultCellStyle = DataGridViewCellStyle73
        Me.PR_PDT.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PDT.HeaderText = "ПДТ"
        Me.PR_PDT.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_PDT.Name = "PR_PDT"
        Me.PR_PDT.ReadOnly = True
        Me.PR_PDT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PDT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_PDT.Width = 53
        '
        'PR_PERERAB
        '
        Me.PR_PERERAB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PERERAB.DataPropertyName = "PR_PERERAB"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.NullValue = Nothing
        Me.PR_PERERAB.DefaultCellStyle = DataGridViewCellStyle74
        Me.PR_PERERAB.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PERERAB.HeaderText = "Продукт переработки или ремонта оборудования"
        Me.PR_PERERAB.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_PERERAB.Name = "PR_PERERAB"
        Me.PR_PERERAB.ReadOnly = True
        Me.PR_PERERAB.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PERERAB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_PERERAB.Visible = False
        Me.PR_PERERAB.Width = 150
        '
        'D_VVOZ_TOV
        '
        Me.D_VVOZ_TOV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_VVOZ_TOV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_VVOZ_TOV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_VVOZ_TOV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_VVOZ_TOV.DataPropertyName = "D_VVOZ_TOV"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.Format = "dd.MM.yyyy"
        Me.D_VVOZ_TOV.DefaultCellStyle = DataGridViewCellStyle75
        Me.D_VVOZ_TOV.HeaderText = "Дата ввоза товаров"
        Me.D_VVOZ_TOV.Name = "D_VVOZ_TOV"
        Me.D_VVOZ_TOV.ReadOnly = True
        Me.D_VVOZ_TOV.Visible = False
        Me.D_VVOZ_TOV.Width = 89
        '
        'D_PRED_TAX
        '
        Me.D_PRED_TAX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_TAX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_TAX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_TAX.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_PRED_TAX.DataPropertyName = "D_PRED_TAX"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.Format = "dd.MM.yyyy"
        Me.D_PRED_TAX.DefaultCellStyle = DataGridViewCellStyle76
        Me.D_PRED_TAX.HeaderText = "Дата представления в налоговый орган заявления о ввозе товаров"
        Me.D_PRED_TAX.Name = "D_PRED_TAX"
        Me.D_PRED_TAX.ReadOnly = True
        Me.D_PRED_TAX.Visible = False
        Me.D_PRED_TAX.Width = 185
        '
        'D_TAX
        '
        Me.D_TAX.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_TAX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_TAX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_TAX.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_TAX.DataPropertyName = "D_TAX"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.Format = "dd.MM.yyyy"
        Me.D_TAX.DefaultCellStyle = DataGridViewCellStyle77
        Me.D_TAX.HeaderText = "Дата уплаты косвенных налогов"
        Me.D_TAX.Name = "D_TAX"
        Me.D_TAX.ReadOnly = True
        Me.D_TAX.Visible = False
        Me.D_TAX.Width = 114
        '
        'D_PRED_STAT
        '
        Me.D_PRED_STAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_STAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_STAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_STAT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_PRED_STAT.DataPropertyName = "D_PRED_STAT"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.Format = "dd.MM.yyyy"
        Me.D_PRED_STAT.DefaultCellStyle = DataGridViewCellStyle78
        Me.D_PRED_STAT.HeaderText = "Дата представления статистической формы"
        Me.D_PRED_STAT.Name = "D_PRED_STAT"
        Me.D_PRED_STAT.ReadOnly = True
        Me.D_PRED_STAT.Visible = False
        Me.D_PRED_STAT.Width = 141
        '
        'PD_D_LOAD
        '
        Me.PD_D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.PD_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle79.Format = "dd.MM.yyyy"
        DataGridViewCellStyle79.NullValue = Nothing
        Me.PD_D_LOAD.DefaultCellStyle = DataGridViewCellStyle79
        Me.PD_D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.PD_D_LOAD.Name = "PD_D_LOAD"
        Me.PD_D_LOAD.ReadOnly = True
        Me.PD_D_LOAD.Visible = False
        Me.PD_D_LOAD.Width = 73
        '
        'PD_D_AUTHORISE
        '
        Me.PD_D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.PD_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.Format = "dd.MM.yyyy"
        Me.PD_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle80
        Me.PD_D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.PD_D_AUTHORISE.Name = "PD_D_AUTHORISE"
        Me.PD_D_AUTHORISE.ReadOnly = True
        Me.PD_D_AUTHORISE.Visible = False
        Me.PD_D_AUTHORISE.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle81
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор ПД (строки СПД)"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 253
        '
        'D_UNLOAD_SELNEZO
        '
        Me.D_UNLOAD_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UNLOAD_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UNLOAD_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UNLOAD_SELNEZO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateString
        Me.D_UNLOAD_SELNEZO.DataPropertyName = "D_UNLOAD_SELNEZO"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.Format = "dd.MM.yyyy"
        Me.D_UNLOAD_SELNEZO.DefaultCellStyle = DataGridViewCellStyle82
        Me.D_UNLOAD_SELNEZO.HeaderText = "Дата выгрузки в ВК УВЭД"
        Me.D_UNLOAD_SELNEZO.Name = "D_UNLOAD_SELNEZO"
        Me.D_UNLOAD_SELNEZO.ReadOnly = True
        Me.D_UNLOAD_SELNEZO.Visible = False
        Me.D_UNLOAD_SELNEZO.Width = 87
        '
        'SPR_ID_SELNEZO
        '
        Me.SPR_ID_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID_SELNEZO.DataPropertyName = "SPR_ID_SELNEZO"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.DefaultCellStyle = DataGridViewCellStyle83
        Me.SPR_ID_SELNEZO.HeaderText = "Номер СПД в ВК УВЭД"
        Me.SPR_ID_SELNEZO.Name = "SPR_ID_SELNEZO"
        Me.SPR_ID_SELNEZO.ReadOnly = True
        Me.SPR_ID_SELNEZO.Visible = False
        Me.SPR_ID_SELNEZO.Width = 78
        '
        'NPP_SELNEZO
        '
        Me.NPP_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_SELNEZO.DataPropertyName = "NPP_SELNEZO"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.DefaultCellStyle = DataGridViewCellStyle84
        Me.NPP_SELNEZO.HeaderText = "Номер строки СПД в ВК УВЭД"
        Me.NPP_SELNEZO.Name = "NPP_SELNEZO"
        Me.NPP_SELNEZO.ReadOnly = True
        Me.NPP_SELNEZO.Visible = False
        Me.NPP_SELNEZO.Width = 96
        '
        'UNI_ID
        '
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle85
        Me.UNI_ID.HeaderText = "Уникальный идентификатор строки СПД в ВК УВЭД"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        Me.UNI_ID.Width = 214
        '
        'THIRD_PARTY_ID
        '
        Me.THIRD_PARTY_ID.AllowUserToSee = False
        Me.THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.THIRD_PARTY_ID.DataPropertyName = "THIRD_PARTY_ID"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle86
        Me.THIRD_PARTY_ID.HeaderText = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.Name = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.ReadOnly = True
        Me.THIRD_PARTY_ID.Visible = False
        '
        'FrmMDI_SPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.SplitContainerSPD)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_SPD
        Me.Name = "FrmMDI_SPD"
        Me.Text = "Справки о подтверждающих документах"
        Me.SplitContainerSPD.Panel1.ResumeLayout(False)
        Me.SplitContainerSPD.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerSPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerSPD.ResumeLayout(False)
        CType(Me.GridSPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SPDContextMenu.ResumeLayout(False)
        Me.SPDContextMenuAdd.ResumeLayout(False)
        Me.SPDContextMenuFilter.ResumeLayout(False)
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PDContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
