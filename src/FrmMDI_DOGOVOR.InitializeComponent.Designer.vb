Partial Class FrmMDI_DOGOVOR
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DOGMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim DOGMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim DOGMenuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim DOGMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim NPPMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim NPPMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim NPPMenuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim NPPMenuMassSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim NPPMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim NPPMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMDI_DOGOVOR))
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle105 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle106 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle110 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle111 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle112 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle122 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle126 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle127 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle128 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle129 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle130 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle131 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle132 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle133 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle134 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle135 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle136 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle137 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle138 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle139 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle140 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle141 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle142 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle143 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle144 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle145 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle146 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle147 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle148 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle149 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle150 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle151 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DOGMenuSeparatorSaldo = New System.Windows.Forms.ToolStripSeparator
        Me.DOGContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DOGMenuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGContextMenuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DOGMenuAddContract = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuAddDogovor = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuAddSeparatorNPP = New System.Windows.Forms.ToolStripSeparator
        Me.DOGMenuAddNPP = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuLock = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuAuthorisation = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuMass = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuMassDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuMassUnlock = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuMassLock = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.DOGMenuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuReportSaldo = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuReportMain = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuCopyValue = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.DOGMenuFilter = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuFilterUKOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterUK = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterCurrentUK = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterNoUK = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.menuFilterContractTypeOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_12349 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_56 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractTypeOptionsSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuFilterContractType_1 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_2 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_3 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_4 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_5 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_6 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_9 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterContractType_0 = New System.Windows.Forms.ToolStripMenuItem
        Me.menuFilterSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem
        Me.DOGMenuHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainerDogovor = New System.Windows.Forms.SplitContainer
        Me.GridDogovor = New BCCAS.Data.GridView
        Me.pictureTotalSum = New System.Windows.Forms.PictureBox
        Me.GridNPP = New BCCAS.Data.GridView
        Me.NPPContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NPPMenuAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuLock = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuAuthorisation = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuMass = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuMassDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuMassUnlock = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuMassLock = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuCopyValue = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.NPPMenuLog = New System.Windows.Forms.ToolStripMenuItem
        Me.txtTotalSum = New System.Windows.Forms.Label
        Me.Progress = New System.Windows.Forms.ProgressBar
        Me.NPP_BANK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_DOG_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_PR_CLOSE = New BCCAS.Data.GridViewImageColumn
        Me.NPP_PR_LOAD = New BCCAS.Data.GridViewImageColumn
        Me.N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_BEGIN = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn
        Me.R3_G7 = New BCCAS.Data.GridViewTextBoxColumn
        Me.F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn
        Me.F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM_PREDMET = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM_FIO_OTV = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_DKOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn
        Me.VID_KONTR_NAME = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_KVALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SALDO = New BCCAS.Data.GridViewTextBoxColumn
        Me.ZADOL_DEBT = New BCCAS.Data.GridViewTextBoxColumn
        Me.SALDO_OPL = New BCCAS.Data.GridViewTextBoxColumn
        Me.SALDO_PD = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_D_BEGIN = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_D_END = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_ROWS = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn
        Me.IN_PART_NAMEP = New BCCAS.Data.GridViewTextBoxColumn
        Me.IN_PART_KODS = New BCCAS.Data.GridViewTextBoxColumn
        Me.IN_PART_KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_N_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_D_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_R3_G7 = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn
        Me.VID_USLUG = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_CHECK_321P = New BCCAS.Data.GridViewImageColumn
        Me.LAST_PRIM_PREDMET = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_PRIM_FIO_OTV = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_PRIM = New BCCAS.Data.GridViewTextBoxColumn
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.COMMON_GUID = New BCCAS.Data.GridViewTextBoxColumn
        Me.IS_CONTRACT = New BCCAS.Data.GridViewTextBoxColumn
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn
        DOGMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        DOGMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        DOGMenuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator
        DOGMenuSeparator4 = New System.Windows.Forms.ToolStripSeparator
        NPPMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        NPPMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        NPPMenuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator
        NPPMenuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator
        NPPMenuSeparator3 = New System.Windows.Forms.ToolStripSeparator
        NPPMenuSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.DOGContextMenu.SuspendLayout()
        Me.DOGContextMenuAdd.SuspendLayout()
        Me.DOGContextMenuFilter.SuspendLayout()
        CType(Me.SplitContainerDogovor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDogovor.Panel1.SuspendLayout()
        Me.SplitContainerDogovor.Panel2.SuspendLayout()
        Me.SplitContainerDogovor.SuspendLayout()
        CType(Me.GridDogovor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureTotalSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridNPP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NPPContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'DOGMenuSeparator2
        '
        DOGMenuSeparator2.Name = "DOGMenuSeparator2"
        DOGMenuSeparator2.Size = New System.Drawing.Size(281, 6)
        '
        'DOGMenuSeparator1
        '
        DOGMenuSeparator1.Name = "DOGMenuSeparator1"
        DOGMenuSeparator1.Size = New System.Drawing.Size(281, 6)
        '
        'DOGMenuMassSeparator1
        '
        DOGMenuMassSeparator1.Name = "DOGMenuMassSeparator1"
        DOGMenuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'DOGMenuSeparator4
        '
        DOGMenuSeparator4.Name = "DOGMenuSeparator4"
        DOGMenuSeparator4.Size = New System.Drawing.Size(281, 6)
        '
        'NPPMenuSeparator1
        '
        NPPMenuSeparator1.Name = "NPPMenuSeparator1"
        NPPMenuSeparator1.Size = New System.Drawing.Size(336, 6)
        '
        'NPPMenuSeparator2
        '
        NPPMenuSeparator2.Name = "NPPMenuSeparator2"
        NPPMenuSeparator2.Size = New System.Drawing.Size(336, 6)
        '
        'NPPMenuMassSeparator1
        '
        NPPMenuMassSeparator1.Name = "NPPMenuMassSeparator1"
        NPPMenuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'NPPMenuMassSeparator2
        '
        NPPMenuMassSeparator2.Name = "NPPMenuMassSeparator2"
        NPPMenuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'NPPMenuSeparator3
        '
        NPPMenuSeparator3.Name = "NPPMenuSeparator3"
        NPPMenuSeparator3.Size = New System.Drawing.Size(336, 6)
        '
        'NPPMenuSeparator4
        '
        NPPMenuSeparator4.Name = "NPPMenuSeparator4"
        NPPMenuSeparator4.Size = New System.Drawing.Size(336, 6)
        '
        'DOGMenuSeparatorSaldo
        '
        Me.DOGMenuSeparatorSaldo.Name = "DOGMenuSeparatorSaldo"
        Me.DOGMenuSeparatorSaldo.Size = New System.Drawing.Size(281, 6)
        '
        'DOGContextMenu
        '
        Me.DOGContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DOGMenuAdd, Me.DOGMenuEdit, Me.DOGMenuDelete, DOGMenuSeparator1, Me.DOGMenuLock, Me.DOGMenuAuthorisation, DOGMenuSeparator2, Me.DOGMenuMass, Me.DOGMenuSeparatorSaldo, Me.DOGMenuReportSaldo, Me.DOGMenuReportMain, DOGMenuSeparator4, Me.DOGMenuCopyValue, Me.DOGMenuSearch, Me.DOGMenuSeparator5, Me.DOGMenuFilter, Me.DOGMenuHistory})
        Me.DOGContextMenu.Name = "contextMenu"
        Me.DOGContextMenu.Size = New System.Drawing.Size(285, 298)
        '
        'DOGMenuAdd
        '
        Me.DOGMenuAdd.DropDown = Me.DOGContextMenuAdd
        Me.DOGMenuAdd.Name = "DOGMenuAdd"
        Me.DOGMenuAdd.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuAdd.Text = "Добавить"
        '
        'DOGContextMenuAdd
        '
        Me.DOGContextMenuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DOGMenuAddContract, Me.DOGMenuAddDogovor, Me.DOGMenuAddSeparatorNPP, Me.DOGMenuAddNPP})
        Me.DOGContextMenuAdd.Name = "SPDContextMenuAdd"
        Me.DOGContextMenuAdd.OwnerItem = Me.DOGMenuAdd
        Me.DOGContextMenuAdd.Size = New System.Drawing.Size(361, 76)
        '
        'DOGMenuAddContract
        '
        Me.DOGMenuAddContract.Name = "DOGMenuAddContract"
        Me.DOGMenuAddContract.Size = New System.Drawing.Size(360, 22)
        Me.DOGMenuAddContract.Text = "Контракт"
        '
        'DOGMenuAddDogovor
        '
        Me.DOGMenuAddDogovor.Name = "DOGMenuAddDogovor"
        Me.DOGMenuAddDogovor.Size = New System.Drawing.Size(360, 22)
        Me.DOGMenuAddDogovor.Text = "Кредитный договор"
        '
        'DOGMenuAddSeparatorNPP
        '
        Me.DOGMenuAddSeparatorNPP.Name = "DOGMenuAddSeparatorNPP"
        Me.DOGMenuAddSeparatorNPP.Size = New System.Drawing.Size(357, 6)
        '
        'DOGMenuAddNPP
        '
        Me.DOGMenuAddNPP.Name = "DOGMenuAddNPP"
        Me.DOGMenuAddNPP.Size = New System.Drawing.Size(360, 22)
        Me.DOGMenuAddNPP.Text = "Доп. соглашение к текущему Контракту (Договору)"
        '
        'DOGMenuEdit
        '
        Me.DOGMenuEdit.Name = "DOGMenuEdit"
        Me.DOGMenuEdit.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuEdit.Text = "Изменить"
        '
        'DOGMenuDelete
        '
        Me.DOGMenuDelete.Name = "DOGMenuDelete"
        Me.DOGMenuDelete.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuDelete.Text = "Удалить"
        '
        'DOGMenuLock
        '
        Me.DOGMenuLock.Name = "DOGMenuLock"
        Me.DOGMenuLock.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuLock.Text = "Открыть/закрыть для редактирования"
        '
        'DOGMenuAuthorisation
        '
        Me.DOGMenuAuthorisation.Name = "DOGMenuAuthorisation"
        Me.DOGMenuAuthorisation.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuAuthorisation.Text = "Авторизовать/отменить"
        '
        'DOGMenuMass
        '
        Me.DOGMenuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DOGMenuMassDelete, DOGMenuMassSeparator1, Me.DOGMenuMassUnlock, Me.DOGMenuMassLock, Me.DOGMenuMassSeparator2, Me.DOGMenuMassAuthorisation, Me.DOGMenuMassUnauthorisation})
        Me.DOGMenuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.DOGMenuMass.Name = "DOGMenuMass"
        Me.DOGMenuMass.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuMass.Text = "Операции с выбранными объектами"
        '
        'DOGMenuMassDelete
        '
        Me.DOGMenuMassDelete.Image = CType(resources.GetObject("DOGMenuMassDelete.Image"), System.Drawing.Image)
        Me.DOGMenuMassDelete.Name = "DOGMenuMassDelete"
        Me.DOGMenuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.DOGMenuMassDelete.Text = "Удалить"
        '
        'DOGMenuMassUnlock
        '
        Me.DOGMenuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.DOGMenuMassUnlock.Name = "DOGMenuMassUnlock"
        Me.DOGMenuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.DOGMenuMassUnlock.Text = "Открыть для редактирования"
        '
        'DOGMenuMassLock
        '
        Me.DOGMenuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.DOGMenuMassLock.Name = "DOGMenuMassLock"
        Me.DOGMenuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.DOGMenuMassLock.Text = "Закрыть для редактирования"
        '
        'DOGMenuMassSeparator2
        '
        Me.DOGMenuMassSeparator2.Name = "DOGMenuMassSeparator2"
        Me.DOGMenuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'DOGMenuMassAuthorisation
        '
        Me.DOGMenuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.DOGMenuMassAuthorisation.Name = "DOGMenuMassAuthorisation"
        Me.DOGMenuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.DOGMenuMassAuthorisation.Text = "Авторизовать"
        '
        'DOGMenuMassUnauthorisation
        '
        Me.DOGMenuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.DOGMenuMassUnauthorisation.Name = "DOGMenuMassUnauthorisation"
        Me.DOGMenuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.DOGMenuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'DOGMenuReportSaldo
        '
        Me.DOGMenuReportSaldo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DOGMenuReportSaldo.Name = "DOGMenuReportSaldo"
        Me.DOGMenuReportSaldo.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuReportSaldo.Text = "Сальдо расчётов по Контракту"
        '
        'DOGMenuReportMain
        '
        Me.DOGMenuReportMain.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DOGMenuReportMain.Name = "DOGMenuReportMain"
        Me.DOGMenuReportMain.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuReportMain.Text = "Основная информация по Контракту"
        '
        'DOGMenuCopyValue
        '
        Me.DOGMenuCopyValue.Name = "DOGMenuCopyValue"
        Me.DOGMenuCopyValue.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'DOGMenuSearch
        '
        Me.DOGMenuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.DOGMenuSearch.Name = "DOGMenuSearch"
        Me.DOGMenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.DOGMenuSearch.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuSearch.Text = "Поиск"
        '
        'DOGMenuSeparator5
        '
        Me.DOGMenuSeparator5.Name = "DOGMenuSeparator5"
        Me.DOGMenuSeparator5.Size = New System.Drawing.Size(281, 6)
        '
        'DOGMenuFilter
        '
        Me.DOGMenuFilter.DropDown = Me.DOGContextMenuFilter
        Me.DOGMenuFilter.Name = "DOGMenuFilter"
        Me.DOGMenuFilter.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuFilter.Text = "Фильтр"
        '
        'DOGContextMenuFilter
        '
        Me.DOGContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, Me.menuFilterSeparator1, Me.menuFilterUKOptions, Me.menuFilterNoUK, Me.menuFilterSeparator2, Me.menuFilterContractTypeOptions, Me.menuFilterSeparator3, Me.menuFilterNoAuthorise})
        Me.DOGContextMenuFilter.Name = "ContextMenuStrip1"
        Me.DOGContextMenuFilter.OwnerItem = Me.DOGMenuFilter
        Me.DOGContextMenuFilter.Size = New System.Drawing.Size(315, 132)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Checked = True
        Me.menuFilterAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(314, 22)
        Me.menuFilterAll.Text = "Все контракты (договоры)"
        '
        'menuFilterSeparator1
        '
        Me.menuFilterSeparator1.Name = "menuFilterSeparator1"
        Me.menuFilterSeparator1.Size = New System.Drawing.Size(311, 6)
        '
        'menuFilterUKOptions
        '
        Me.menuFilterUKOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterUK, Me.menuFilterCurrentUK})
        Me.menuFilterUKOptions.Name = "menuFilterUKOptions"
        Me.menuFilterUKOptions.Size = New System.Drawing.Size(314, 22)
        Me.menuFilterUKOptions.Text = "Контракты (договоры) с присвоенным УНК"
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
        'menuFilterNoUK
        '
        Me.menuFilterNoUK.Name = "menuFilterNoUK"
        Me.menuFilterNoUK.Size = New System.Drawing.Size(314, 22)
        Me.menuFilterNoUK.Text = "Контракты (договоры) без УНК"
        '
        'menuFilterSeparator2
        '
        Me.menuFilterSeparator2.Name = "menuFilterSeparator2"
        Me.menuFilterSeparator2.Size = New System.Drawing.Size(311, 6)
        '
        'menuFilterContractTypeOptions
        '
        Me.menuFilterContractTypeOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterContractType_12349, Me.menuFilterContractType_56, Me.menuFilterContractTypeOptionsSeparator1, Me.menuFilterContractType_1, Me.menuFilterContractType_2, Me.menuFilterContractType_3, Me.menuFilterContractType_4, Me.menuFilterContractType_5, Me.menuFilterContractType_6, Me.menuFilterContractType_9, Me.menuFilterContractType_0})
        Me.menuFilterContractTypeOptions.Name = "menuFilterContractTypeOptions"
        Me.menuFilterContractTypeOptions.Size = New System.Drawing.Size(314, 22)
        Me.menuFilterContractTypeOptions.Text = "Контракты (договоры) с кодом вида"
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
        'menuFilterContractTypeOptionsSeparator1
        '
        Me.menuFilterContractTypeOptionsSeparator1.Name = "menuFilterContractTypeOptionsSeparator1"
        Me.menuFilterContractTypeOptionsSeparator1.Size = New System.Drawing.Size(125, 6)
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
        'menuFilterContractType_0
        '
        Me.menuFilterContractType_0.Name = "menuFilterContractType_0"
        Me.menuFilterContractType_0.Size = New System.Drawing.Size(128, 22)
        Me.menuFilterContractType_0.Text = "Прочие"
        '
        'menuFilterSeparator3
        '
        Me.menuFilterSeparator3.Name = "menuFilterSeparator3"
        Me.menuFilterSeparator3.Size = New System.Drawing.Size(311, 6)
        '
        'menuFilterNoAuthorise
        '
        Me.menuFilterNoAuthorise.Name = "menuFilterNoAuthorise"
        Me.menuFilterNoAuthorise.Size = New System.Drawing.Size(314, 22)
        Me.menuFilterNoAuthorise.Text = "Контракты (договоры) неавторизованные"
        '
        'DOGMenuHistory
        '
        Me.DOGMenuHistory.Checked = True
        Me.DOGMenuHistory.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DOGMenuHistory.Image = CType(resources.GetObject("DOGMenuHistory.Image"), System.Drawing.Image)
        Me.DOGMenuHistory.Name = "DOGMenuHistory"
        Me.DOGMenuHistory.Size = New System.Drawing.Size(284, 22)
        Me.DOGMenuHistory.Text = "История Контракта (Договора)"
        '
        'SplitContainerDogovor
        '
        Me.SplitContainerDogovor.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainerDogovor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDogovor.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerDogovor.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDogovor.Name = "SplitContainerDogovor"
        Me.SplitContainerDogovor.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerDogovor.Panel1
        '
        Me.SplitContainerDogovor.Panel1.Controls.Add(Me.GridDogovor)
        '
        'SplitContainerDogovor.Panel2
        '
        Me.SplitContainerDogovor.Panel2.Controls.Add(Me.pictureTotalSum)
        Me.SplitContainerDogovor.Panel2.Controls.Add(Me.GridNPP)
        Me.SplitContainerDogovor.Panel2.Controls.Add(Me.txtTotalSum)
        Me.SplitContainerDogovor.Size = New System.Drawing.Size(978, 512)
        Me.SplitContainerDogovor.SplitterDistance = 378
        Me.SplitContainerDogovor.SplitterWidth = 5
        Me.SplitContainerDogovor.TabIndex = 3
        '
        'GridDogovor
        '
        Me.GridDogovor.AllowUserToAddRows = False
        Me.GridDogovor.AllowUserToChooseRows = True
        Me.GridDogovor.AllowUserToDeleteRows = False
        Me.GridDogovor.AllowUserToOrderColumns = True
        Me.GridDogovor.AllowUserToResizeRows = False
        DataGridViewCellStyle89.BackColor = System.Drawing.Color.LightGray
        Me.GridDogovor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle89
        Me.GridDogovor.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridDogovor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridDogovor.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle90.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle90.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle90.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle90.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle90.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle90.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDogovor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle90
        Me.GridDogovor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDogovor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.DOG_ID, Me.LAST_DOG_NPP, Me.PR_CLOSE, Me.PR_LOAD, Me.N_KONTR, Me.D_KONTR, Me.VID_KONTR, Me.VID_KONTR_NAME, Me.LAST_KVALK, Me.LAST_SUMK, Me.SALDO, Me.ZADOL_DEBT, Me.SALDO_OPL, Me.SALDO_PD, Me.LAST_D_BEGIN, Me.LAST_D_END, Me.N_ROWS, Me.LAST_N_DOPSOGL, Me.LAST_D_DOPSOGL, Me.IN_PART_NAMEP, Me.IN_PART_KODS, Me.IN_PART_KODS_NAME, Me.LAST_N_PS, Me.LAST_D_PS, Me.LAST_D_CLOSE, Me.LAST_R3_G7, Me.LAST_F2_R3_G8, Me.LAST_F2_R3_G10___F2_R3_1_G9, Me.VID_USLUG, Me.LAST_CHECK_321P, Me.LAST_PRIM_PREDMET, Me.LAST_PRIM_FIO_OTV, Me.LAST_PRIM, Me.DKOR, Me.D_LOAD, Me.D_AUTHORISE, Me.LAST_U_ISB_ID, Me.COMMON_GUID, Me.IS_CONTRACT, Me.PARTNER_ID})
        Me.GridDogovor.ContextMenuStrip = Me.DOGContextMenu
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle91.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle91.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle91.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle91.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle91.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDogovor.DefaultCellStyle = DataGridViewCellStyle91
        Me.GridDogovor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDogovor.Legend = Nothing
        Me.GridDogovor.Location = New System.Drawing.Point(0, 0)
        Me.GridDogovor.Name = "GridDogovor"
        Me.GridDogovor.ReadOnly = True
        Me.GridDogovor.RowHeadersVisible = False
        Me.GridDogovor.RowHeadersWidth = 45
        Me.GridDogovor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDogovor.RowsDefaultCellStyle = DataGridViewCellStyle92
        Me.GridDogovor.RowTemplate.Height = 19
        Me.GridDogovor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDogovor.Size = New System.Drawing.Size(978, 378)
        Me.GridDogovor.TabIndex = 2
        '
        'pictureTotalSum
        '
        Me.pictureTotalSum.Image = CType(resources.GetObject("pictureTotalSum.Image"), System.Drawing.Image)
        Me.pictureTotalSum.Location = New System.Drawing.Point(-4, 1)
        Me.pictureTotalSum.Name = "pictureTotalSum"
        Me.pictureTotalSum.Size = New System.Drawing.Size(27, 18)
        Me.pictureTotalSum.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pictureTotalSum.TabIndex = 6
        Me.pictureTotalSum.TabStop = False
        '
        'GridNPP
        '
        Me.GridNPP.AllowUserToAddRows = False
        Me.GridNPP.AllowUserToChooseRows = True
        Me.GridNPP.AllowUserToDeleteRows = False
        Me.GridNPP.AllowUserToOrderColumns = True
        Me.GridNPP.AllowUserToResizeRows = False
        DataGridViewCellStyle93.BackColor = System.Drawing.Color.LightGray
        Me.GridNPP.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle93
        Me.GridNPP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridNPP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridNPP.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridNPP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridNPP.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle94.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle94.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridNPP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle94
        Me.GridNPP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridNPP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NPP_BANK_ID, Me.NPP_RESIDENT_ID, Me.NPP_DOG_ID, Me.DOG_NPP, Me.NPP_PR_CLOSE, Me.NPP_PR_LOAD, Me.N_DOPSOGL, Me.D_DOPSOGL, Me.KVALK, Me.SUMK, Me.D_BEGIN, Me.D_END, Me.N_PS, Me.D_PS, Me.D_CLOSE, Me.R3_G7, Me.F2_R3_G8, Me.F2_R3_G10___F2_R3_1_G9, Me.PRIM_PREDMET, Me.PRIM_FIO_OTV, Me.PRIM, Me.NPP_DKOR, Me.NPP_D_LOAD, Me.NPP_D_AUTHORISE, Me.U_ISB_ID})
        Me.GridNPP.ContextMenuStrip = Me.NPPContextMenu
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle95.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle95.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle95.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle95.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle95.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridNPP.DefaultCellStyle = DataGridViewCellStyle95
        Me.GridNPP.Legend = Nothing
        Me.GridNPP.Location = New System.Drawing.Point(0, 22)
        Me.GridNPP.Name = "GridNPP"
        Me.GridNPP.ReadOnly = True
        Me.GridNPP.RowHeadersVisible = False
        Me.GridNPP.RowHeadersWidth = 45
        Me.GridNPP.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle96.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridNPP.RowsDefaultCellStyle = DataGridViewCellStyle96
        Me.GridNPP.RowTemplate.Height = 19
        Me.GridNPP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridNPP.Size = New System.Drawing.Size(978, 106)
        Me.GridNPP.TabIndex = 5
        '
        'NPPContextMenu
        '
        Me.NPPContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NPPMenuAdd, Me.NPPMenuEdit, Me.NPPMenuDelete, NPPMenuSeparator1, Me.NPPMenuLock, Me.NPPMenuAuthorisation, NPPMenuSeparator2, Me.NPPMenuMass, NPPMenuSeparator3, Me.NPPMenuCopyValue, Me.NPPMenuSearch, NPPMenuSeparator4, Me.NPPMenuLog})
        Me.NPPContextMenu.Name = "contextMenu"
        Me.NPPContextMenu.Size = New System.Drawing.Size(340, 226)
        '
        'NPPMenuAdd
        '
        Me.NPPMenuAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NPPMenuAdd.Name = "NPPMenuAdd"
        Me.NPPMenuAdd.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuAdd.Text = "Добавить доп. соглашение"
        '
        'NPPMenuEdit
        '
        Me.NPPMenuEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.NPPMenuEdit.Name = "NPPMenuEdit"
        Me.NPPMenuEdit.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuEdit.Text = "Изменить"
        '
        'NPPMenuDelete
        '
        Me.NPPMenuDelete.Name = "NPPMenuDelete"
        Me.NPPMenuDelete.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuDelete.Text = "Удалить"
        '
        'NPPMenuLock
        '
        Me.NPPMenuLock.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.NPPMenuLock.Name = "NPPMenuLock"
        Me.NPPMenuLock.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuLock.Text = "Открыть/закрыть документ для редактирования"
        '
        'NPPMenuAuthorisation
        '
        Me.NPPMenuAuthorisation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.NPPMenuAuthorisation.Name = "NPPMenuAuthorisation"
        Me.NPPMenuAuthorisation.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuAuthorisation.Text = "Авторизовать/отменить документ"
        '
        'NPPMenuMass
        '
        Me.NPPMenuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NPPMenuMassDelete, NPPMenuMassSeparator1, Me.NPPMenuMassUnlock, Me.NPPMenuMassLock, NPPMenuMassSeparator2, Me.NPPMenuMassAuthorisation, Me.NPPMenuMassUnauthorisation})
        Me.NPPMenuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.NPPMenuMass.Name = "NPPMenuMass"
        Me.NPPMenuMass.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuMass.Text = "Операции с выбранными объектами"
        '
        'NPPMenuMassDelete
        '
        Me.NPPMenuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.NPPMenuMassDelete.Name = "NPPMenuMassDelete"
        Me.NPPMenuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.NPPMenuMassDelete.Text = "Удалить"
        '
        'NPPMenuMassUnlock
        '
        Me.NPPMenuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.NPPMenuMassUnlock.Name = "NPPMenuMassUnlock"
        Me.NPPMenuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.NPPMenuMassUnlock.Text = "Открыть для редактирования"
        '
        'NPPMenuMassLock
        '
        Me.NPPMenuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.NPPMenuMassLock.Name = "NPPMenuMassLock"
        Me.NPPMenuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.NPPMenuMassLock.Text = "Закрыть для редактирования"
        '
        'NPPMenuMassAuthorisation
        '
        Me.NPPMenuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.NPPMenuMassAuthorisation.Name = "NPPMenuMassAuthorisation"
        Me.NPPMenuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.NPPMenuMassAuthorisation.Text = "Авторизовать"
        '
        'NPPMenuMassUnauthorisation
        '
        Me.NPPMenuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.NPPMenuMassUnauthorisation.Name = "NPPMenuMassUnauthorisation"
        Me.NPPMenuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.NPPMenuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'NPPMenuCopyValue
        '
        Me.NPPMenuCopyValue.Name = "NPPMenuCopyValue"
        Me.NPPMenuCopyValue.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'NPPMenuSearch
        '
        Me.NPPMenuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.NPPMenuSearch.Name = "NPPMenuSearch"
        Me.NPPMenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.NPPMenuSearch.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuSearch.Text = "Поиск"
        '
        'NPPMenuLog
        '
        Me.NPPMenuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.NPPMenuLog.Name = "NPPMenuLog"
        Me.NPPMenuLog.Size = New System.Drawing.Size(339, 22)
        Me.NPPMenuLog.Text = "Журнал событий"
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
        Me.txtTotalSum.Text = "История Контракта (Договора)"
        Me.txtTotalSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Progress
        '
        Me.Progress.Dock = System.Windows.Forms.DockStyle.Top
        Me.Progress.Location = New System.Drawing.Point(0, 0)
        Me.Progress.Name = "Progress"
        Me.Progress.Size = New System.Drawing.Size(978, 1)
        Me.Progress.Step = 1
        Me.Progress.TabIndex = 18
        Me.Progress.Visible = False
        '
        'NPP_BANK_ID
        '
        Me.NPP_BANK_ID.AllowUserToSee = False
        Me.NPP_BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_BANK_ID.DefaultCellStyle = DataGridViewCellStyle97
        Me.NPP_BANK_ID.HeaderText = "NPP_BANK_ID"
        Me.NPP_BANK_ID.IsPrimaryKey = True
        Me.NPP_BANK_ID.Name = "NPP_BANK_ID"
        Me.NPP_BANK_ID.ReadOnly = True
        Me.NPP_BANK_ID.Visible = False
        '
        'NPP_RESIDENT_ID
        '
        Me.NPP_RESIDENT_ID.AllowUserToSee = False
        Me.NPP_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle98
        Me.NPP_RESIDENT_ID.HeaderText = "NPP_RESIDENT_ID"
        Me.NPP_RESIDENT_ID.IsPrimaryKey = True
        Me.NPP_RESIDENT_ID.Name = "NPP_RESIDENT_ID"
        Me.NPP_RESIDENT_ID.ReadOnly = True
        Me.NPP_RESIDENT_ID.Visible = False
        '
        'NPP_DOG_ID
        '
        Me.NPP_DOG_ID.AllowUserToSee = False
        Me.NPP_DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle99.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_DOG_ID.DefaultCellStyle = DataGridViewCellStyle99
        Me.NPP_DOG_ID.HeaderText = "NPP_DOG_ID"
        Me.NPP_DOG_ID.IsPrimaryKey = True
        Me.NPP_DOG_ID.Name = "NPP_DOG_ID"
        Me.NPP_DOG_ID.ReadOnly = True
        Me.NPP_DOG_ID.Visible = False
        '
        'DOG_NPP
        '
        Me.DOG_NPP.AllowUserToSee = False
        Me.DOG_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_NPP.DataPropertyName = "DOG_NPP"
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_NPP.DefaultCellStyle = DataGridViewCellStyle100
        Me.DOG_NPP.HeaderText = "DOG_NPP"
        Me.DOG_NPP.IsPrimaryKey = True
        Me.DOG_NPP.Name = "DOG_NPP"
        Me.DOG_NPP.ReadOnly = True
        Me.DOG_NPP.Visible = False
        '
        'NPP_PR_CLOSE
        '
        Me.NPP_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_PR_CLOSE.ColumnHeaderVisible = False
        Me.NPP_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle101.NullValue = "Nothing"
        Me.NPP_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle101
        Me.NPP_PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.NPP_PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.NPP_PR_CLOSE.Name = "NPP_PR_CLOSE"
        Me.NPP_PR_CLOSE.ReadOnly = True
        Me.NPP_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NPP_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.NPP_PR_CLOSE.Width = 30
        '
        'NPP_PR_LOAD
        '
        Me.NPP_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_PR_LOAD.ColumnHeaderVisible = False
        Me.NPP_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle102.NullValue = "System.Drawing.Bitmap"
        Me.NPP_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle102
        Me.NPP_PR_LOAD.HeaderText = "Загружен из АБС"
        Me.NPP_PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.NPP_PR_LOAD.Name = "NPP_PR_LOAD"
        Me.NPP_PR_LOAD.ReadOnly = True
        Me.NPP_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NPP_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.NPP_PR_LOAD.Width = 30
        '
        'N_DOPSOGL
        '
        Me.N_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle103
        Me.N_DOPSOGL.HeaderText = "Номер доп. соглашения"
        Me.N_DOPSOGL.Name = "N_DOPSOGL"
        Me.N_DOPSOGL.ReadOnly = True
        '
        'D_DOPSOGL
        '
        Me.D_DOPSOGL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOPSOGL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle104.Format = "dd.MM.yyyy"
        Me.D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle104
        Me.D_DOPSOGL.HeaderText = "Дата доп. соглашения"
        Me.D_DOPSOGL.Name = "D_DOPSOGL"
        Me.D_DOPSOGL.ReadOnly = True
        Me.D_DOPSOGL.Width = 83
        '
        'KVALK
        '
        Me.KVALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle105.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle105
        Me.KVALK.HeaderText = "Код валюты"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KVALK.Width = 57
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle106.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle106.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle106
        Me.SUMK.HeaderText = "Сумма"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'D_BEGIN
        '
        Me.D_BEGIN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_BEGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_BEGIN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_BEGIN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_BEGIN.DataPropertyName = "D_BEGIN"
        DataGridViewCellStyle107.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle107.Format = "dd.MM.yyyy"
        Me.D_BEGIN.DefaultCellStyle = DataGridViewCellStyle107
        Me.D_BEGIN.HeaderText = "Дата вступления в силу"
        Me.D_BEGIN.Name = "D_BEGIN"
        Me.D_BEGIN.ReadOnly = True
        Me.D_BEGIN.Visible = False
        Me.D_BEGIN.Width = 123
        '
        'D_END
        '
        Me.D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle108.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle108
        Me.D_END.HeaderText = "Дата окончания"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_END.Width = 77
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle109
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 143
        '
        'D_PS
        '
        Me.D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle110.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle110.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle110
        Me.D_PS.HeaderText = "Дата УК"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Visible = False
        Me.D_PS.Width = 77
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle111.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle111.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle111
        Me.D_CLOSE.HeaderText = "Дата снятия с учёта УК"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Visible = False
        Me.D_CLOSE.Width = 98
        '
        'R3_G7
        '
        Me.R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle112.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle112.Format = "N2"
        Me.R3_G7.DefaultCellStyle = DataGridViewCellStyle112
        Me.R3_G7.HeaderText = "Зачисление на счета за рубежом"
        Me.R3_G7.Name = "R3_G7"
        Me.R3_G7.ReadOnly = True
        Me.R3_G7.Visible = False
        '
        'F2_R3_G8
        '
        Me.F2_R3_G8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R3_G8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle113.Format = "N2"
        Me.F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle113
        Me.F2_R3_G8.HeaderText = "Погашение за счёт валютной выручки"
        Me.F2_R3_G8.Name = "F2_R3_G8"
        Me.F2_R3_G8.ReadOnly = True
        Me.F2_R3_G8.Visible = False
        '
        'F2_R3_G10___F2_R3_1_G9
        '
        Me.F2_R3_G10___F2_R3_1_G9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R3_G10___F2_R3_1_G9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R3_G10___F2_R3_1_G9.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
        DataGridViewCellStyle114.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle114
        Me.F2_R3_G10___F2_R3_1_G9.HeaderText = "Код срока привлечения (предоставления)"
        Me.F2_R3_G10___F2_R3_1_G9.Name = "F2_R3_G10___F2_R3_1_G9"
        Me.F2_R3_G10___F2_R3_1_G9.ReadOnly = True
        Me.F2_R3_G10___F2_R3_1_G9.Visible = False
        Me.F2_R3_G10___F2_R3_1_G9.Width = 104
        '
        'PRIM_PREDMET
        '
        Me.PRIM_PREDMET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_PREDMET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_PREDMET.DataPropertyName = "PRIM_PREDMET"
        DataGridViewCellStyle115.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_PREDMET.DefaultCellStyle = DataGridViewCellStyle115
        Me.PRIM_PREDMET.HeaderText = "Предмет договора"
        Me.PRIM_PREDMET.Name = "PRIM_PREDMET"
        Me.PRIM_PREDMET.ReadOnly = True
        Me.PRIM_PREDMET.Visible = False
        '
        'PRIM_FIO_OTV
        '
        Me.PRIM_FIO_OTV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_FIO_OTV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_FIO_OTV.DataPropertyName = "PRIM_FIO_OTV"
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_FIO_OTV.DefaultCellStyle = DataGridViewCellStyle116
        Me.PRIM_FIO_OTV.HeaderText = "Ответственное лицо"
        Me.PRIM_FIO_OTV.Name = "PRIM_FIO_OTV"
        Me.PRIM_FIO_OTV.ReadOnly = True
        Me.PRIM_FIO_OTV.Visible = False
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle117.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle117
        Me.PRIM.HeaderText = "Особые отметки"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        '
        'NPP_DKOR
        '
        Me.NPP_DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle118.Format = "dd.MM.yyyy HH:mm"
        Me.NPP_DKOR.DefaultCellStyle = DataGridViewCellStyle118
        Me.NPP_DKOR.HeaderText = "Дата и время последней корректировки"
        Me.NPP_DKOR.Name = "NPP_DKOR"
        Me.NPP_DKOR.ReadOnly = True
        Me.NPP_DKOR.Visible = False
        Me.NPP_DKOR.Width = 165
        '
        'NPP_D_LOAD
        '
        Me.NPP_D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.NPP_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle119.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle119.Format = "dd.MM.yyyy"
        Me.NPP_D_LOAD.DefaultCellStyle = DataGridViewCellStyle119
        Me.NPP_D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.NPP_D_LOAD.Name = "NPP_D_LOAD"
        Me.NPP_D_LOAD.ReadOnly = True
        Me.NPP_D_LOAD.Visible = False
        Me.NPP_D_LOAD.Width = 106
        '
        'NPP_D_AUTHORISE
        '
        Me.NPP_D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.NPP_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle120.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle120.Format = "dd.MM.yyyy"
        Me.NPP_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle120
        Me.NPP_D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.NPP_D_AUTHORISE.Name = "NPP_D_AUTHORISE"
        Me.NPP_D_AUTHORISE.ReadOnly = True
        Me.NPP_D_AUTHORISE.Visible = False
        Me.NPP_D_AUTHORISE.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle121.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle121
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор контракта (договора)"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 260
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle122.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle122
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
        DataGridViewCellStyle123.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle123
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'DOG_ID
        '
        Me.DOG_ID.AllowUserToSee = False
        Me.DOG_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_ID.DataPropertyName = "DOG_ID"
        DataGridViewCellStyle124.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle124
        Me.DOG_ID.HeaderText = "DOG_ID"
        Me.DOG_ID.IsPrimaryKey = True
        Me.DOG_ID.Name = "DOG_ID"
        Me.DOG_ID.ReadOnly = True
        Me.DOG_ID.Visible = False
        '
        'LAST_DOG_NPP
        '
        Me.LAST_DOG_NPP.AllowUserToSee = False
        Me.LAST_DOG_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_DOG_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_DOG_NPP.DataPropertyName = "LAST_DOG_NPP"
        DataGridViewCellStyle125.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_DOG_NPP.DefaultCellStyle = DataGridViewCellStyle125
        Me.LAST_DOG_NPP.HeaderText = "LAST_DOG_NPP"
        Me.LAST_DOG_NPP.Name = "LAST_DOG_NPP"
        Me.LAST_DOG_NPP.ReadOnly = True
        Me.LAST_DOG_NPP.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle126.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle126.NullValue = "Nothing"
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle126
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
        DataGridViewCellStyle127.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle127.NullValue = "System.Drawing.Bitmap"
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle127
        Me.PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle128.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle128
        Me.N_KONTR.HeaderText = "Номер"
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
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle129.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle129.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle129
        Me.D_KONTR.HeaderText = "Дата"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_KONTR.Width = 83
        '
        'VID_KONTR
        '
        Me.VID_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_KONTR.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle130.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle130
        Me.VID_KONTR.HeaderText = "Вид"
        Me.VID_KONTR.Name = "VID_KONTR"
        Me.VID_KONTR.ReadOnly = True
        Me.VID_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VID_KONTR.Width = 40
        '
        'VID_KONTR_NAME
        '
        Me.VID_KONTR_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VID_KONTR_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_KONTR_NAME.DataPropertyName = "VID_KONTR_NAME"
        DataGridViewCellStyle131.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VID_KONTR_NAME.DefaultCellStyle = DataGridViewCellStyle131
        Me.VID_KONTR_NAME.HeaderText = "Наименование вида"
        Me.VID_KONTR_NAME.Name = "VID_KONTR_NAME"
        Me.VID_KONTR_NAME.ReadOnly = True
        Me.VID_KONTR_NAME.Visible = False
        Me.VID_KONTR_NAME.Width = 258
        '
        'LAST_KVALK
        '
        Me.LAST_KVALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle132.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_KVALK.DefaultCellStyle = DataGridViewCellStyle132
        Me.LAST_KVALK.HeaderText = "Код валюты"
        Me.LAST_KVALK.Name = "LAST_KVALK"
        Me.LAST_KVALK.ReadOnly = True
        Me.LAST_KVALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LAST_KVALK.Width = 57
        '
        'LAST_SUMK
        '
        Me.LAST_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LAST_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.LAST_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle133.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle133.Format = "N2"
        Me.LAST_SUMK.DefaultCellStyle = DataGridViewCellStyle133
        Me.LAST_SUMK.HeaderText = "Сумма"
        Me.LAST_SUMK.Name = "LAST_SUMK"
        Me.LAST_SUMK.ReadOnly = True
        Me.LAST_SUMK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LAST_SUMK.Width = 120
        '
        'SALDO
        '
        Me.SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SALDO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SALDO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SALDO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SALDO.DataPropertyName = "SALDO"
        DataGridViewCellStyle134.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle134.Format = "N2"
        Me.SALDO.DefaultCellStyle = DataGridViewCellStyle134
        Me.SALDO.HeaderText = "Сальдо расчетов / Задолженность"
        Me.SALDO.Name = "SALDO"
        Me.SALDO.ReadOnly = True
        Me.SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SALDO.Visible = False
        Me.SALDO.Width = 132
        '
        'ZADOL_DEBT
        '
        Me.ZADOL_DEBT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ZADOL_DEBT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ZADOL_DEBT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZADOL_DEBT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.ZADOL_DEBT.DataPropertyName = "ZADOL_DEBT"
        DataGridViewCellStyle135.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle135.Format = "N2"
        Me.ZADOL_DEBT.DefaultCellStyle = DataGridViewCellStyle135
        Me.ZADOL_DEBT.HeaderText = "Задолженность (начальная)"
        Me.ZADOL_DEBT.Name = "ZADOL_DEBT"
        Me.ZADOL_DEBT.ReadOnly = True
        Me.ZADOL_DEBT.Visible = False
        '
        'SALDO_OPL
        '
        Me.SALDO_OPL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SALDO_OPL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SALDO_OPL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SALDO_OPL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SALDO_OPL.DataPropertyName = "SALDO_OPL"
        DataGridViewCellStyle136.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle136.Format = "N2"
        Me.SALDO_OPL.DefaultCellStyle = DataGridViewCellStyle136
        Me.SALDO_OPL.HeaderText = "Сальдо расчетов / Задолженность (Сумма платежей)"
        Me.SALDO_OPL.Name = "SALDO_OPL"
        Me.SALDO_OPL.ReadOnly = True
        Me.SALDO_OPL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SALDO_OPL.Visible = False
        Me.SALDO_OPL.Width = 131
        '
        'SALDO_PD
        '
        Me.SALDO_PD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SALDO_PD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SALDO_PD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SALDO_PD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SALDO_PD.DataPropertyName = "SALDO_PD"
        DataGridViewCellStyle137.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle137.Format = "N2"
        Me.SALDO_PD.DefaultCellStyle = DataGridViewCellStyle137
        Me.SALDO_PD.HeaderText = "Сальдо расчетов / Задолженность (Сумма по ПД)"
        Me.SALDO_PD.Name = "SALDO_PD"
        Me.SALDO_PD.ReadOnly = True
        Me.SALDO_PD.Visible = False
        Me.SALDO_PD.Width = 123
        '
        'LAST_D_BEGIN
        '
        Me.LAST_D_BEGIN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_BEGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_BEGIN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_BEGIN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.LAST_D_BEGIN.DataPropertyName = "D_BEGIN"
        DataGridViewCellStyle138.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle138.Format = "dd.MM.yyyy"
        Me.LAST_D_BEGIN.DefaultCellStyle = DataGridViewCellStyle138
        Me.LAST_D_BEGIN.HeaderText = "Дата вступления в силу"
        Me.LAST_D_BEGIN.Name = "LAST_D_BEGIN"
        Me.LAST_D_BEGIN.ReadOnly = True
        Me.LAST_D_BEGIN.Visible = False
        Me.LAST_D_BEGIN.Width = 123
        '
        'LAST_D_END
        '
        Me.LAST_D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.LAST_D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle139.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle139.Format = "dd.MM.yyyy"
        Me.LAST_D_END.DefaultCellStyle = DataGridViewCellStyle139
        Me.LAST_D_END.HeaderText = "Дата окончания"
        Me.LAST_D_END.Name = "LAST_D_END"
        Me.LAST_D_END.ReadOnly = True
        Me.LAST_D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.LAST_D_END.Width = 80
        '
        'N_ROWS
        '
        Me.N_ROWS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_ROWS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_ROWS.DataPropertyName = "N_ROWS"
        DataGridViewCellStyle140.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_ROWS.DefaultCellStyle = DataGridViewCellStyle140
        Me.N_ROWS.HeaderText = "Количество записей"
        Me.N_ROWS.Name = "N_ROWS"
        Me.N_ROWS.ReadOnly = True
        Me.N_ROWS.Width = 78
        '
        'LAST_N_DOPSOGL
        '
        Me.LAST_N_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_N_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_N_DOPSOGL.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle141.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle141
        Me.LAST_N_DOPSOGL.HeaderText = "Номер доп. соглашения"
        Me.LAST_N_DOPSOGL.Name = "LAST_N_DOPSOGL"
        Me.LAST_N_DOPSOGL.ReadOnly = True
        Me.LAST_N_DOPSOGL.Width = 127
        '
        'LAST_D_DOPSOGL
        '
        Me.LAST_D_DOPSOGL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_DOPSOGL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_DOPSOGL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_DOPSOGL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.LAST_D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle142.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle142.Format = "dd.MM.yyyy"
        Me.LAST_D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle142
        Me.LAST_D_DOPSOGL.HeaderText = "Дата доп. соглашения"
        Me.LAST_D_DOPSOGL.Name = "LAST_D_DOPSOGL"
        Me.LAST_D_DOPSOGL.ReadOnly = True
        Me.LAST_D_DOPSOGL.Width = 83
        '
        'IN_PART_NAMEP
        '
        Me.IN_PART_NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_NAMEP.DataPropertyName = "IN_PART_NAMEP"
        DataGridViewCellStyle143.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.DefaultCellStyle = DataGridViewCellStyle143
        Me.IN_PART_NAMEP.HeaderText = "Наименование основного нерезидента"
        Me.IN_PART_NAMEP.Name = "IN_PART_NAMEP"
        Me.IN_PART_NAMEP.ReadOnly = True
        Me.IN_PART_NAMEP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IN_PART_NAMEP.Width = 195
        '
        'IN_PART_KODS
        '
        Me.IN_PART_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IN_PART_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_KODS.DataPropertyName = "IN_PART_KODS"
        DataGridViewCellStyle144.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.DefaultCellStyle = DataGridViewCellStyle144
        Me.IN_PART_KODS.HeaderText = "Код страны основного нерезидента"
        Me.IN_PART_KODS.Name = "IN_PART_KODS"
        Me.IN_PART_KODS.ReadOnly = True
        Me.IN_PART_KODS.Visible = False
        Me.IN_PART_KODS.Width = 90
        '
        'IN_PART_KODS_NAME
        '
        Me.IN_PART_KODS_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_KODS_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_KODS_NAME.DataPropertyName = "IN_PART_KODS_NAME"
        DataGridViewCellStyle145.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_KODS_NAME.DefaultCellStyle = DataGridViewCellStyle145
        Me.IN_PART_KODS_NAME.HeaderText = "Наименование страны основного нерезидента"
        Me.IN_PART_KODS_NAME.Name = "IN_PART_KODS_NAME"
        Me.IN_PART_KODS_NAME.ReadOnly = True
        Me.IN_PART_KODS_NAME.Visible = False
        Me.IN_PART_KODS_NAME.Width = 192
        '
        'LAST_N_PS
        '
        Me.LAST_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle146.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_N_PS.DefaultCellStyle = DataGridViewCellStyle146
        Me.LAST_N_PS.HeaderText = "Номер УК"
        Me.LAST_N_PS.Name = "LAST_N_PS"
        Me.LAST_N_PS.ReadOnly = True
        Me.LAST_N_PS.Width = 143
        '
        'LAST_D_PS
        '
        Me.LAST_D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.LAST_D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle147.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle147.Format = "dd.MM.yyyy"
        Me.LAST_D_PS.DefaultCellStyle = DataGridViewCellStyle147
        Me.LAST_D_PS.HeaderText = "Дата УК"
        Me.LAST_D_PS.Name = "LAST_D_PS"
        Me.LAST_D_PS.ReadOnly = True
        Me.LAST_D_PS.Width = 77
        '
        'LAST_D_CLOSE
        '
        Me.LAST_D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.LAST_D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle148.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle148.Format = "dd.MM.yyyy"
        Me.LAST_D_CLOSE.DefaultCellStyle = DataGridViewCellStyle148
        Me.LAST_D_CLOSE.HeaderText = "Дата снятия с учёта УК"
        Me.LAST_D_CLOSE.Name = "LAST_D_CLOSE"
        Me.LAST_D_CLOSE.ReadOnly = True
        Me.LAST_D_CLOSE.Width = 98
        '
        'LAST_R3_G7
        '
        Me.LAST_R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LAST_R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.LAST_R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle149.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle149.Format = "N2"
        Me.LAST_R3_G7.DefaultCellStyle = DataGridViewCellStyle149
        Me.LAST_R3_G7.HeaderText = "Зачисление на счета за рубежом"
        Me.LAST_R3_G7.Name = "LAST_R3_G7"
        Me.LAST_R3_G7.ReadOnly = True
        Me.LAST_R3_G7.Visible = False
        Me.LAST_R3_G7.Width = 116
        '
        'LAST_F2_R3_G8
        '
        Me.LAST_F2_R3_G8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LAST_F2_R3_G8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.LAST_F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle150.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle150.Format = "N2"
        Me.LAST_F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle150
        Me.LAST_F2_R3_G8.HeaderText = "Погашение за счёт валютной выручки"
        Me.LAST_F2_R3_G8.Name = "LAST_F2_R3_G8"
        Me.LAST_F2_R3_G8.ReadOnly = True
        Me.LAST_F2_R3_G8.Visible = False
        Me.LAST_F2_R3_G8.Width = 117
        '
        'LAST_F2_R3_G10___F2_R3_1_G9
        '
        Me.LAST_F2_R3_G10___F2_R3_1_G9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_F2_R3_G10___F2_R3_1_G9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_F2_R3_G10___F2_R3_1_G9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_F2_R3_G10___F2_R3_1_G9.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
        DataGridViewCellStyle151.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle151
        Me.LAST_F2_R3_G10___F2_R3_1_G9.HeaderText = "Код срока привлечения (предоставления)"
        Me.LAST_F2_R3_G10___F2_R3_1_G9.Name = "LAST_F2_R3_G10___F2_R3_1_G9"
        Me.LAST_F2_R3_G10___F2_R3_1_G9.ReadOnly = True
        Me.LAST_F2_R3_G10___F2_R3_1_G9.Visible = False
        Me.LAST_F2_R3_G10___F2_R3_1_G9.Width = 104
        '
        'VID_USLUG
        '
        Me.VID_USLUG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_USLUG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_USLUG.DataPropertyName = "VID_USLUG"
        DataGridViewCellStyle152.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.DefaultCellStyle = DataGridViewCellStyle152
        Me.VID_USLUG.HeaderText = "Код вида работ, услуг"
        Me.VID_USLUG.Name = "VID_USLUG"
        Me.VID_USLUG.ReadOnly = True
        Me.VID_USLUG.ToolTipText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости и операций неторгового характера"
        Me.VID_USLUG.Visible = False
        Me.VID_USLUG.Width = 97
        '
        'LAST_CHECK_321P
        '
        Me.LAST_CHECK_321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_CHECK_321P.DataPropertyName = "CHECK_321P"
        DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle153.NullValue = Nothing
        Me.LAST_CHECK_321P.DefaultCellStyle = DataGridViewCellStyle153
        Me.LAST_CHECK_321P.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_CHECK_321P.HeaderText = "Находится под особым контролем"
        Me.LAST_CHECK_321P.Image = My.Resources.Resources.img_Check_16x16
        Me.LAST_CHECK_321P.MinimumWidth = 25
        Me.LAST_CHECK_321P.Name = "LAST_CHECK_321P"
        Me.LAST_CHECK_321P.ReadOnly = True
        Me.LAST_CHECK_321P.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LAST_CHECK_321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.LAST_CHECK_321P.Width = 140
        '
        'LAST_PRIM_PREDMET
        '
        Me.LAST_PRIM_PREDMET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM_PREDMET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_PRIM_PREDMET.DataPropertyName = "PRIM_PREDMET"
        DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM_PREDMET.DefaultCellStyle = DataGridViewCellStyle154
        Me.LAST_PRIM_PREDMET.HeaderText = "Предмет договора"
        Me.LAST_PRIM_PREDMET.Name = "LAST_PRIM_PREDMET"
        Me.LAST_PRIM_PREDMET.ReadOnly = True
        Me.LAST_PRIM_PREDMET.Visible = False
        Me.LAST_PRIM_PREDMET.Width = 150
        '
        'LAST_PRIM_FIO_OTV
        '
        Me.LAST_PRIM_FIO_OTV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM_FIO_OTV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_PRIM_FIO_OTV.DataPropertyName = "PRIM_FIO_OTV"
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM_FIO_OTV.DefaultCellStyle = DataGridViewCellStyle155
        Me.LAST_PRIM_FIO_OTV.HeaderText = "Ответственное лицо"
        Me.LAST_PRIM_FIO_OTV.Name = "LAST_PRIM_FIO_OTV"
        Me.LAST_PRIM_FIO_OTV.ReadOnly = True
        Me.LAST_PRIM_FIO_OTV.Width = 150
        '
        'LAST_PRIM
        '
        Me.LAST_PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle156.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM.DefaultCellStyle = DataGridViewCellStyle156
        Me.LAST_PRIM.HeaderText = "Особые отметки"
        Me.LAST_PRIM.Name = "LAST_PRIM"
        Me.LAST_PRIM.ReadOnly = True
        Me.LAST_PRIM.Width = 182
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle157.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle157.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle157
        Me.DKOR.HeaderText = "Дата и время последней корректировки"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 165
        '
        'D_LOAD
        '
        Me.D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle158.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle158.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle158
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
        Me.D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Text
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle159.Format = "dd.MM.yyyy"
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle159
        Me.D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.D_AUTHORISE.Name = "D_AUTHORISE"
        Me.D_AUTHORISE.ReadOnly = True
        Me.D_AUTHORISE.Visible = False
        Me.D_AUTHORISE.Width = 95
        '
        'LAST_U_ISB_ID
        '
        Me.LAST_U_ISB_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle160
        Me.LAST_U_ISB_ID.HeaderText = "Уникальный идентификатор последнего контракта (договора)"
        Me.LAST_U_ISB_ID.Name = "LAST_U_ISB_ID"
        Me.LAST_U_ISB_ID.ReadOnly = True
        Me.LAST_U_ISB_ID.Visible = False
        Me.LAST_U_ISB_ID.Width = 260
        '
        'COMMON_GUID
        '
        Me.COMMON_GUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.COMMON_GUID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.COMMON_GUID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COMMON_GUID.DataPropertyName = "COMMON_GUID"
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.COMMON_GUID.DefaultCellStyle = DataGridViewCellStyle161
        Me.COMMON_GUID.HeaderText = "Общий идентификатор группы контрактов (договоров)"
        Me.COMMON_GUID.Name = "COMMON_GUID"
        Me.COMMON_GUID.ReadOnly = True
        Me.COMMON_GUID.Visible = False
        Me.COMMON_GUID.Width = 260
        '
        'IS_CONTRACT
        '
        Me.IS_CONTRACT.AllowUserToSee = False
        Me.IS_CONTRACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IS_CONTRACT.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.DefaultCellStyle = DataGridViewCellStyle162
        Me.IS_CONTRACT.HeaderText = "IS_CONTRACT"
        Me.IS_CONTRACT.Name = "IS_CONTRACT"
        Me.IS_CONTRACT.ReadOnly = True
        Me.IS_CONTRACT.Visible = False
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle163.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle163
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Visible = False
        '
        'FrmMDI_DOGOVOR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.SplitContainerDogovor)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_Contract
        Me.Name = "FrmMDI_DOGOVOR"
        Me.Text = "Контракты (Договоры)"
        Me.DOGContextMenu.ResumeLayout(False)
        Me.DOGContextMenuAdd.ResumeLayout(False)
        Me.DOGContextMenuFilter.ResumeLayout(False)
        Me.SplitContainerDogovor.Panel1.ResumeLayout(False)
        Me.SplitContainerDogovor.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerDogovor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDogovor.ResumeLayout(False)
        CType(Me.GridDogovor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureTotalSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridNPP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NPPContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
