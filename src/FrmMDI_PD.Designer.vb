Partial Class FrmMDI_PD
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterContractTypeOptionsSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMDI_PD))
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
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuExclude = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassExclude = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.menuFilterInSPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterOutSPD = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuTotalSum = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.SplitContainerPD = New System.Windows.Forms.SplitContainer()
        Me.GridPD = New BCCAS.Data.GridView()
        Me.pictureTotalSum = New System.Windows.Forms.PictureBox()
        Me.txtTotalSum = New System.Windows.Forms.Label()
        Me.GridTotalSum = New BCCAS.Data.GridView()
        Me.TOTAL_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALP_SUM_TOTAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALP_SUM_OZHID_TOTAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK_SUM_TOTAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TOTAL_VALK_SUM_OZHID_TOTAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_138_TEXT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_GUID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UNLOAD_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterContractTypeOptionsSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.DocumentsContextMenuFilter.SuspendLayout()
        CType(Me.SplitContainerPD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPD.Panel1.SuspendLayout()
        Me.SplitContainerPD.Panel2.SuspendLayout()
        Me.SplitContainerPD.SuspendLayout()
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureTotalSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridTotalSum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'menuSeparator1
        '
        menuSeparator1.Name = "menuSeparator1"
        menuSeparator1.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator3
        '
        menuSeparator3.Name = "menuSeparator3"
        menuSeparator3.Size = New System.Drawing.Size(336, 6)
        '
        'menuMassSeparator1
        '
        menuMassSeparator1.Name = "menuMassSeparator1"
        menuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'menuMassSeparator2
        '
        menuMassSeparator2.Name = "menuMassSeparator2"
        menuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'menuFilterSeparator1
        '
        menuFilterSeparator1.Name = "menuFilterSeparator1"
        menuFilterSeparator1.Size = New System.Drawing.Size(243, 6)
        '
        'menuFilterSeparator2
        '
        menuFilterSeparator2.Name = "menuFilterSeparator2"
        menuFilterSeparator2.Size = New System.Drawing.Size(243, 6)
        '
        'menuFilterSeparator4
        '
        menuFilterSeparator4.Name = "menuFilterSeparator4"
        menuFilterSeparator4.Size = New System.Drawing.Size(243, 6)
        '
        'menuFilterContractTypeOptionsSeparator1
        '
        menuFilterContractTypeOptionsSeparator1.Name = "menuFilterContractTypeOptionsSeparator1"
        menuFilterContractTypeOptionsSeparator1.Size = New System.Drawing.Size(125, 6)
        '
        'menuFilterSeparator3
        '
        menuFilterSeparator3.Name = "menuFilterSeparator3"
        menuFilterSeparator3.Size = New System.Drawing.Size(243, 6)
        '
        'menuSeparator2
        '
        menuSeparator2.Name = "menuSeparator2"
        menuSeparator2.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator4
        '
        menuSeparator4.Name = "menuSeparator4"
        menuSeparator4.Size = New System.Drawing.Size(336, 6)
        '
        'menuSeparator5
        '
        menuSeparator5.Name = "menuSeparator5"
        menuSeparator5.Size = New System.Drawing.Size(336, 6)
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuExclude, Me.menuDelete, menuSeparator1, Me.menuLock, Me.menuAuthorisation, menuSeparator2, Me.menuMass, menuSeparator3, Me.menuCopyValue, Me.menuSearch, menuSeparator4, Me.menuFilter, Me.menuTotalSum, menuSeparator5, Me.menuLog})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(340, 298)
        '
        'menuAdd
        '
        Me.menuAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(339, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'menuEdit
        '
        Me.menuEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(339, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuExclude
        '
        Me.menuExclude.Name = "menuExclude"
        Me.menuExclude.Size = New System.Drawing.Size(339, 22)
        Me.menuExclude.Text = "Исключить из справки"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(339, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'menuLock
        '
        Me.menuLock.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuLock.Name = "menuLock"
        Me.menuLock.Size = New System.Drawing.Size(339, 22)
        Me.menuLock.Text = "Открыть/закрыть документ для редактирования"
        '
        'menuAuthorisation
        '
        Me.menuAuthorisation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuAuthorisation.Name = "menuAuthorisation"
        Me.menuAuthorisation.Size = New System.Drawing.Size(339, 22)
        Me.menuAuthorisation.Text = "Авторизовать/отменить документ"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassExclude, Me.menuMassDelete, menuMassSeparator1, Me.menuMassUnlock, Me.menuMassLock, menuMassSeparator2, Me.menuMassAuthorisation, Me.menuMassUnauthorisation})
        Me.menuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(339, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassExclude
        '
        Me.menuMassExclude.Name = "menuMassExclude"
        Me.menuMassExclude.Size = New System.Drawing.Size(235, 22)
        Me.menuMassExclude.Text = "Исключить из справки"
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
        Me.menuCopyValue.Size = New System.Drawing.Size(339, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(339, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'menuFilter
        '
        Me.menuFilter.DropDown = Me.DocumentsContextMenuFilter
        Me.menuFilter.Name = "menuFilter"
        Me.menuFilter.Size = New System.Drawing.Size(339, 22)
        Me.menuFilter.Text = "Фильтр"
        '
        'DocumentsContextMenuFilter
        '
        Me.DocumentsContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, menuFilterSeparator1, Me.menuFilterContractOptions, Me.menuFilterUKOptions, menuFilterSeparator2, Me.menuFilterContractTypeOptions, menuFilterSeparator3, Me.menuFilterInSPD, Me.menuFilterOutSPD, menuFilterSeparator4, Me.menuFilterNoAuthorise})
        Me.DocumentsContextMenuFilter.Name = "ContextMenuFilter"
        Me.DocumentsContextMenuFilter.OwnerItem = Me.menuFilter
        Me.DocumentsContextMenuFilter.Size = New System.Drawing.Size(247, 182)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(246, 22)
        Me.menuFilterAll.Text = "Все ПД"
        '
        'menuFilterContractOptions
        '
        Me.menuFilterContractOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterContract, Me.menuFilterCurrentContract, Me.menuFilterCurrentContractNpp})
        Me.menuFilterContractOptions.Name = "menuFilterContractOptions"
        Me.menuFilterContractOptions.Size = New System.Drawing.Size(246, 22)
        Me.menuFilterContractOptions.Text = "ПД по контрактам (договорам)"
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
        Me.menuFilterUKOptions.Size = New System.Drawing.Size(246, 22)
        Me.menuFilterUKOptions.Text = "ПД по УК"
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
        Me.menuFilterContractTypeOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterContractType_12349, Me.menuFilterContractType_56, menuFilterContractTypeOptionsSeparator1, Me.menuFilterContractType_1, Me.menuFilterContractType_2, Me.menuFilterContractType_3, Me.menuFilterContractType_4, Me.menuFilterContractType_5, Me.menuFilterContractType_6, Me.menuFilterContractType_9})
        Me.menuFilterContractTypeOptions.Name = "menuFilterContractTypeOptions"
        Me.menuFilterContractTypeOptions.Size = New System.Drawing.Size(246, 22)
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
        'menuFilterInSPD
        '
        Me.menuFilterInSPD.Name = "menuFilterInSPD"
        Me.menuFilterInSPD.Size = New System.Drawing.Size(246, 22)
        Me.menuFilterInSPD.Text = "ПД включены в СПД"
        '
        'menuFilterOutSPD
        '
        Me.menuFilterOutSPD.Name = "menuFilterOutSPD"
        Me.menuFilterOutSPD.Size = New System.Drawing.Size(246, 22)
        Me.menuFilterOutSPD.Text = "ПД не включены в СПД"
        '
        'menuFilterNoAuthorise
        '
        Me.menuFilterNoAuthorise.Name = "menuFilterNoAuthorise"
        Me.menuFilterNoAuthorise.Size = New System.Drawing.Size(246, 22)
        Me.menuFilterNoAuthorise.Text = "ПД неавторизованные"
        '
        'menuTotalSum
        '
        Me.menuTotalSum.Image = CType(resources.GetObject("menuTotalSum.Image"), System.Drawing.Image)
        Me.menuTotalSum.Name = "menuTotalSum"
        Me.menuTotalSum.Size = New System.Drawing.Size(339, 22)
        Me.menuTotalSum.Text = "Итоги по подтверждающим документам"
        '
        'menuLog
        '
        Me.menuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuLog.Name = "menuLog"
        Me.menuLog.Size = New System.Drawing.Size(339, 22)
        Me.menuLog.Text = "Журнал событий"
        '
        'Progress
        '
        Me.Progress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Progress.Location = New System.Drawing.Point(0, 0)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(978, 1)
        Me.Progress.Step = 1
        Me.Progress.TabIndex = 16
        Me.Progress.Visible = False
        '
        'SplitContainerPD
        '
        Me.SplitContainerPD.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainerPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerPD.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerPD.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerPD.Name = "SplitContainerPD"
        Me.SplitContainerPD.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerPD.Panel1
        '
        Me.SplitContainerPD.Panel1.Controls.Add(Me.GridPD)
        '
        'SplitContainerPD.Panel2
        '
        Me.SplitContainerPD.Panel2.Controls.Add(Me.pictureTotalSum)
        Me.SplitContainerPD.Panel2.Controls.Add(Me.txtTotalSum)
        Me.SplitContainerPD.Panel2.Controls.Add(Me.GridTotalSum)
        Me.SplitContainerPD.Size = New System.Drawing.Size(978, 512)
        Me.SplitContainerPD.SplitterDistance = 379
        Me.SplitContainerPD.SplitterWidth = 5
        Me.SplitContainerPD.TabIndex = 17
        '
        'GridPD
        '
        Me.GridPD.AllowUserToAddRows = False
        Me.GridPD.AllowUserToChooseRows = True
        Me.GridPD.AllowUserToDeleteRows = False
        Me.GridPD.AllowUserToOrderColumns = True
        Me.GridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridPD.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridPD.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridPD.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PD_ID, Me.PS_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.PRIZ_138_TEXT, Me.N_PS, Me.D_PS, Me.D_CLOSE, Me.O_CLOSE, Me.VID_KONTR, Me.N_KONTR, Me.D_KONTR, Me.N_DOPSOGL, Me.D_DOPSOGL, Me.D_END, Me.D_PRED, Me.D_PRED_BANK, Me.D_ACCEPT, Me.SPR_ID, Me.NPP, Me.N_GTD, Me.D_DOC, Me.KODD, Me.DIRECTION, Me.TYPE, Me.VALP, Me.SUMP, Me.SUMP_OZHID, Me.VALK, Me.SUMK, Me.SUMK_OZHID, Me.PRIZ_POST, Me.D_OZHID, Me.KODS, Me.KOR, Me.D_SPR_PREV, Me.N_KOR, Me.D_IZM_FOR_KOR, Me.PRIM_VBK, Me.PR_N_RAZDEL_VBK, Me.PR_NOT_CALC, Me.PR_NOT_SALDO, Me.PRIM_VBK_GR12, Me.LAST_D_LOAD_GTD, Me.KOR_GTD, Me.N_KOR_GTD, Me.PRIM, Me.KONTR_SROK, Me.PR_911, Me.PR_134, Me.PR_PDT, Me.PR_PERERAB, Me.D_VVOZ_TOV, Me.D_PRED_TAX, Me.D_TAX, Me.D_PRED_STAT, Me.DKOR, Me.D_LOAD, Me.D_AUTHORISE, Me.U_ISB_ID, Me.SPR_GUID, Me.D_UNLOAD_SELNEZO, Me.SPR_ID_SELNEZO, Me.NPP_SELNEZO, Me.UNI_ID, Me.THIRD_PARTY_ID})
        Me.GridPD.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridPD.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridPD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPD.Legend = Nothing
        Me.GridPD.Location = New System.Drawing.Point(0, 0)
        Me.GridPD.Name = "GridPD"
        Me.GridPD.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridPD.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridPD.RowHeadersVisible = False
        Me.GridPD.RowHeadersWidth = 45
        Me.GridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridPD.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GridPD.RowTemplate.Height = 19
        Me.GridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridPD.Size = New System.Drawing.Size(978, 379)
        Me.GridPD.TabIndex = 4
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
        Me.txtTotalSum.Text = "Итоги по подтверждающим документам"
        Me.txtTotalSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GridTotalSum
        '
        Me.GridTotalSum.AllowUserToAddRows = False
        Me.GridTotalSum.AllowUserToDeleteRows = False
        Me.GridTotalSum.AllowUserToOrderColumns = True
        Me.GridTotalSum.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGray
        Me.GridTotalSum.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.GridTotalSum.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridTotalSum.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridTotalSum.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridTotalSum.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridTotalSum.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridTotalSum.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.GridTotalSum.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTotalSum.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TOTAL_VAL, Me.TOTAL_VALP_SUM_TOTAL, Me.TOTAL_VALP_SUM_OZHID_TOTAL, Me.TOTAL_VALK_SUM_TOTAL, Me.TOTAL_VALK_SUM_OZHID_TOTAL})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridTotalSum.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridTotalSum.Legend = Nothing
        Me.GridTotalSum.Location = New System.Drawing.Point(0, 22)
        Me.GridTotalSum.Name = "GridTotalSum"
        Me.GridTotalSum.ReadOnly = True
        Me.GridTotalSum.RowHeadersVisible = False
        Me.GridTotalSum.RowHeadersWidth = 45
        Me.GridTotalSum.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridTotalSum.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.GridTotalSum.RowTemplate.Height = 19
        Me.GridTotalSum.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTotalSum.Size = New System.Drawing.Size(978, 105)
        Me.GridTotalSum.TabIndex = 3
        '
        'TOTAL_VAL
        '
        Me.TOTAL_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TOTAL_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TOTAL_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VAL.DataPropertyName = "VAL"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TOTAL_VAL.DefaultCellStyle = DataGridViewCellStyle10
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
        Me.TOTAL_VALP_SUM_TOTAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.TOTAL_VALP_SUM_TOTAL.DataPropertyName = "VALP_SUM_TOTAL"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.TOTAL_VALP_SUM_TOTAL.DefaultCellStyle = DataGridViewCellStyle11
        Me.TOTAL_VALP_SUM_TOTAL.HeaderText = "Сумма в валюте документа"
        Me.TOTAL_VALP_SUM_TOTAL.Name = "TOTAL_VALP_SUM_TOTAL"
        Me.TOTAL_VALP_SUM_TOTAL.ReadOnly = True
        '
        'TOTAL_VALP_SUM_OZHID_TOTAL
        '
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.DataPropertyName = "VALP_SUM_OZHID_TOTAL"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.DefaultCellStyle = DataGridViewCellStyle12
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.HeaderText = "Ожидаемая сумма в валюте документа"
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.Name = "TOTAL_VALP_SUM_OZHID_TOTAL"
        Me.TOTAL_VALP_SUM_OZHID_TOTAL.ReadOnly = True
        '
        'TOTAL_VALK_SUM_TOTAL
        '
        Me.TOTAL_VALK_SUM_TOTAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALK_SUM_TOTAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK_SUM_TOTAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.TOTAL_VALK_SUM_TOTAL.DataPropertyName = "VALK_SUM_TOTAL"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.TOTAL_VALK_SUM_TOTAL.DefaultCellStyle = DataGridViewCellStyle13
        Me.TOTAL_VALK_SUM_TOTAL.HeaderText = "Сумма в валюте контракта (договора)"
        Me.TOTAL_VALK_SUM_TOTAL.Name = "TOTAL_VALK_SUM_TOTAL"
        Me.TOTAL_VALK_SUM_TOTAL.ReadOnly = True
        Me.TOTAL_VALK_SUM_TOTAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'TOTAL_VALK_SUM_OZHID_TOTAL
        '
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.DataPropertyName = "VALK_SUM_OZHID_TOTAL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.DefaultCellStyle = DataGridViewCellStyle14
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.HeaderText = "Ожидаемая сумма в валюте контракта (договора)"
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.Name = "TOTAL_VALK_SUM_OZHID_TOTAL"
        Me.TOTAL_VALK_SUM_OZHID_TOTAL.ReadOnly = True
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle15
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
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle16
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle17
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle19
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
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle20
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
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.DefaultCellStyle = DataGridViewCellStyle21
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
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle22
        Me.N_PS.HeaderText = "Номер УК ( ПС )"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 143
        '
        'D_PS
        '
        Me.D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle23
        Me.D_PS.HeaderText = "Дата постановки на учёт"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS.Visible = False
        Me.D_PS.Width = 85
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle24
        Me.D_CLOSE.HeaderText = "Дата снятия с учёта"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_CLOSE.Visible = False
        Me.D_CLOSE.Width = 89
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle25
        Me.O_CLOSE.HeaderText = "Основание снятия с учёта"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.O_CLOSE.Visible = False
        Me.O_CLOSE.Width = 89
        '
        'VID_KONTR
        '
        Me.VID_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_KONTR.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle26
        Me.VID_KONTR.HeaderText = "Вид контракта (договора)"
        Me.VID_KONTR.Name = "VID_KONTR"
        Me.VID_KONTR.ReadOnly = True
        Me.VID_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VID_KONTR.Visible = False
        Me.VID_KONTR.Width = 72
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle27
        Me.N_KONTR.HeaderText = "Номер контракта (договора)"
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
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_KONTR.HeaderText = "Дата контракта (договора)"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_KONTR.Visible = False
        Me.D_KONTR.Width = 83
        '
        'N_DOPSOGL
        '
        Me.N_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle29
        Me.N_DOPSOGL.HeaderText = "Номер доп. соглашения"
        Me.N_DOPSOGL.Name = "N_DOPSOGL"
        Me.N_DOPSOGL.ReadOnly = True
        Me.N_DOPSOGL.Visible = False
        Me.N_DOPSOGL.Width = 127
        '
        'D_DOPSOGL
        '
        Me.D_DOPSOGL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOPSOGL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "dd.MM.yyyy"
        Me.D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle30
        Me.D_DOPSOGL.HeaderText = "Дата доп. соглашения"
        Me.D_DOPSOGL.Name = "D_DOPSOGL"
        Me.D_DOPSOGL.ReadOnly = True
        Me.D_DOPSOGL.Visible = False
        Me.D_DOPSOGL.Width = 83
        '
        'D_END
        '
        Me.D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle31
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_END.Visible = False
        Me.D_END.Width = 124
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle32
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
        Me.D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "dd.MM.yyyy"
        Me.D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle33
        Me.D_PRED_BANK.HeaderText = "Дата представления справки"
        Me.D_PRED_BANK.Name = "D_PRED_BANK"
        Me.D_PRED_BANK.ReadOnly = True
        Me.D_PRED_BANK.Visible = False
        Me.D_PRED_BANK.Width = 98
        '
        'D_ACCEPT
        '
        Me.D_ACCEPT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_ACCEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_ACCEPT.HeaderText = "Дата принятия справки"
        Me.D_ACCEPT.Name = "D_ACCEPT"
        Me.D_ACCEPT.ReadOnly = True
        Me.D_ACCEPT.Visible = False
        Me.D_ACCEPT.Width = 79
        '
        'SPR_ID
        '
        Me.SPR_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle35
        Me.SPR_ID.HeaderText = "Номер справки"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Width = 60
        '
        'NPP
        '
        Me.NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle36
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
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle37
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
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle38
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
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle39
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
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle40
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
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE.DefaultCellStyle = DataGridViewCellStyle41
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
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle42
        Me.VALP.HeaderText = "Код валюты документа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 81
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle43.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle43
        Me.SUMP.HeaderText = "Сумма в валюте документа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'SUMP_OZHID
        '
        Me.SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle44.Format = "N2"
        Me.SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle44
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
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle45
        Me.VALK.HeaderText = "Код валюты контракта (договора)"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 97
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle46.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle46
        Me.SUMK.HeaderText = "Сумма в валюте контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 120
        '
        'SUMK_OZHID
        '
        Me.SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle47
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
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle48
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
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle49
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
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle50
        Me.KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 118
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle51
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
        Me.D_SPR_PREV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_SPR_PREV.DataPropertyName = "D_SPR_PREV"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy"
        Me.D_SPR_PREV.DefaultCellStyle = DataGridViewCellStyle52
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
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle53
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'D_IZM_FOR_KOR
        '
        Me.D_IZM_FOR_KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_IZM_FOR_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_IZM_FOR_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_IZM_FOR_KOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_IZM_FOR_KOR.DataPropertyName = "D_IZM_FOR_KOR"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.Format = "dd.MM.yyyy"
        Me.D_IZM_FOR_KOR.DefaultCellStyle = DataGridViewCellStyle54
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
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle55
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
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle56
        Me.PR_N_RAZDEL_VBK.HeaderText = "Номер подраздела в ВБК"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Width = 75
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.NullValue = Nothing
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle57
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
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle58.NullValue = Nothing
        Me.PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle58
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
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK_GR12.DefaultCellStyle = DataGridViewCellStyle59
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
        Me.LAST_D_LOAD_GTD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.LAST_D_LOAD_GTD.DataPropertyName = "LAST_D_LOAD_GTD"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.Format = "dd.MM.yyyy"
        Me.LAST_D_LOAD_GTD.DefaultCellStyle = DataGridViewCellStyle60
        Me.LAST_D_LOAD_GTD.HeaderText = "Дата загрузки ДТ из ФТС России"
        Me.LAST_D_LOAD_GTD.Name = "LAST_D_LOAD_GTD"
        Me.LAST_D_LOAD_GTD.ReadOnly = True
        Me.LAST_D_LOAD_GTD.Width = 107
        '
        'KOR_GTD
        '
        Me.KOR_GTD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR_GTD.DataPropertyName = "KOR_GTD"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.NullValue = Nothing
        Me.KOR_GTD.DefaultCellStyle = DataGridViewCellStyle61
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
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR_GTD.DefaultCellStyle = DataGridViewCellStyle62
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
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle63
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
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KONTR_SROK.DefaultCellStyle = DataGridViewCellStyle64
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
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle65.NullValue = Nothing
        Me.PR_911.DefaultCellStyle = DataGridViewCellStyle65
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
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle66.NullValue = Nothing
        Me.PR_134.DefaultCellStyle = DataGridViewCellStyle66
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
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle67.NullValue = Nothing
        Me.PR_PDT.DefaultCellStyle = DataGridViewCellStyle67
        Me.PR_PDT.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PDT.HeaderText = "ПДТ"
        Me.PR_PDT.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_PDT.Name = "PR_PDT"
        Me.PR_PDT.ReadOnly = True
        Me.PR_PDT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_PDT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_PDT.Visible = False
        Me.PR_PDT.Width = 53
        '
        'PR_PERERAB
        '
        Me.PR_PERERAB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PERERAB.DataPropertyName = "PR_PERERAB"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle68.NullValue = Nothing
        Me.PR_PERERAB.DefaultCellStyle = DataGridViewCellStyle68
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
        Me.D_VVOZ_TOV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_VVOZ_TOV.DataPropertyName = "D_VVOZ_TOV"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle69.Format = "dd.MM.yyyy"
        Me.D_VVOZ_TOV.DefaultCellStyle = DataGridViewCellStyle69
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
        Me.D_PRED_TAX.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_PRED_TAX.DataPropertyName = "D_PRED_TAX"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle70.Format = "dd.MM.yyyy"
        Me.D_PRED_TAX.DefaultCellStyle = DataGridViewCellStyle70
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
        Me.D_TAX.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_TAX.DataPropertyName = "D_TAX"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.Format = "dd.MM.yyyy"
        Me.D_TAX.DefaultCellStyle = DataGridViewCellStyle71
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
        Me.D_PRED_STAT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_PRED_STAT.DataPropertyName = "D_PRED_STAT"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.Format = "dd.MM.yyyy"
        Me.D_PRED_STAT.DefaultCellStyle = DataGridViewCellStyle72
        Me.D_PRED_STAT.HeaderText = "Дата представления статистической формы"
        Me.D_PRED_STAT.Name = "D_PRED_STAT"
        Me.D_PRED_STAT.ReadOnly = True
        Me.D_PRED_STAT.Visible = False
        Me.D_PRED_STAT.Width = 141
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle73.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle73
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
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.Format = "dd.MM.yyyy"
        DataGridViewCellStyle74.NullValue = Nothing
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle74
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
        Me.D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.Format = "dd.MM.yyyy"
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle75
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
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle76
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор ПД (строки СПД)"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 253
        '
        'SPR_GUID
        '
        Me.SPR_GUID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_GUID.DataPropertyName = "SPR_GUID"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.DefaultCellStyle = DataGridViewCellStyle77
        Me.SPR_GUID.HeaderText = "Уникальный идентификатор СПД"
        Me.SPR_GUID.Name = "SPR_GUID"
        Me.SPR_GUID.ReadOnly = True
        Me.SPR_GUID.Visible = False
        Me.SPR_GUID.Width = 260
        '
        'D_UNLOAD_SELNEZO
        '
        Me.D_UNLOAD_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UNLOAD_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UNLOAD_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UNLOAD_SELNEZO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.D_UNLOAD_SELNEZO.DataPropertyName = "D_UNLOAD_SELNEZO"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.Format = "dd.MM.yyyy"
        Me.D_UNLOAD_SELNEZO.DefaultCellStyle = DataGridViewCellStyle78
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
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.DefaultCellStyle = DataGridViewCellStyle79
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
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.DefaultCellStyle = DataGridViewCellStyle80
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
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle81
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
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle82
        Me.THIRD_PARTY_ID.HeaderText = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.Name = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.ReadOnly = True
        Me.THIRD_PARTY_ID.Visible = False
        '
        'FrmMDI_PD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.SplitContainerPD)
        Me.Icon = My.Resources.Resources.ico_PD
        Me.Name = "FrmMDI_PD"
        Me.Text = "Подтверждающие документы"
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.DocumentsContextMenuFilter.ResumeLayout(False)
        Me.SplitContainerPD.Panel1.ResumeLayout(False)
        Me.SplitContainerPD.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerPD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerPD.ResumeLayout(False)
        CType(Me.GridPD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureTotalSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridTotalSum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
