Partial Public Class FrmMDI_SVO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SVOMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim SVOMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim SVOMenuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim SVOMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim SVOMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim SVOMenuSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuFilterSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuMassSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim VOMenuSeparator4 As System.Windows.Forms.ToolStripSeparator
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
        Me.SplitContainerSVO = New System.Windows.Forms.SplitContainer()
        Me.GridSVO = New BCCAS.Data.GridView()
        Me.SVOContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SVOMenuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOContextMenuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SVOMenuAdd181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuAdd138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuAdd117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuAddSeparatorVO = New System.Windows.Forms.ToolStripSeparator()
        Me.SVOMenuAddVO = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SVOMenuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOMenuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.SVOContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCurrentUK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterLawOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterKOR = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridVO = New BCCAS.Data.GridView()
        Me.VOContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VOMenuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuToOplata = New System.Windows.Forms.ToolStripMenuItem()
        Me.VOMenuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PRIZ_138_TEXT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SVO_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_ROWS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOR = New BCCAS.Data.GridViewImageColumn()
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.VO_BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.VO_PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_UVED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UVED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_N_SCHET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_DOG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_PRED_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_IZM_FOR_KOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_SPR_DR_BANK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_BCARD = New BCCAS.Data.GridViewImageColumn()
        Me.VO_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_UNLOAD_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_ID_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP_SELNEZO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SCHET_ID = New BCCAS.Data.GridViewTextBoxColumn()
        SVOMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        SVOMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        SVOMenuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        SVOMenuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        SVOMenuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        SVOMenuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuFilterSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        VOMenuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.SplitContainerSVO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerSVO.Panel1.SuspendLayout()
        Me.SplitContainerSVO.Panel2.SuspendLayout()
        Me.SplitContainerSVO.SuspendLayout()
        CType(Me.GridSVO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SVOContextMenu.SuspendLayout()
        Me.SVOContextMenuAdd.SuspendLayout()
        Me.SVOContextMenuFilter.SuspendLayout()
        CType(Me.GridVO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.VOContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SVOMenuSeparator1
        '
        SVOMenuSeparator1.Name = "SVOMenuSeparator1"
        SVOMenuSeparator1.Size = New System.Drawing.Size(328, 6)
        '
        'SVOMenuSeparator2
        '
        SVOMenuSeparator2.Name = "SVOMenuSeparator2"
        SVOMenuSeparator2.Size = New System.Drawing.Size(328, 6)
        '
        'VOMenuSeparator1
        '
        VOMenuSeparator1.Name = "VOMenuSeparator1"
        VOMenuSeparator1.Size = New System.Drawing.Size(336, 6)
        '
        'VOMenuSeparator2
        '
        VOMenuSeparator2.Name = "VOMenuSeparator2"
        VOMenuSeparator2.Size = New System.Drawing.Size(336, 6)
        '
        'VOMenuSeparator5
        '
        VOMenuSeparator5.Name = "VOMenuSeparator5"
        VOMenuSeparator5.Size = New System.Drawing.Size(336, 6)
        '
        'SVOMenuMassSeparator1
        '
        SVOMenuMassSeparator1.Name = "SVOMenuMassSeparator1"
        SVOMenuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'SVOMenuSeparator3
        '
        SVOMenuSeparator3.Name = "SVOMenuSeparator3"
        SVOMenuSeparator3.Size = New System.Drawing.Size(328, 6)
        '
        'SVOMenuSeparator4
        '
        SVOMenuSeparator4.Name = "SVOMenuSeparator4"
        SVOMenuSeparator4.Size = New System.Drawing.Size(328, 6)
        '
        'SVOMenuSeparator5
        '
        SVOMenuSeparator5.Name = "SVOMenuSeparator5"
        SVOMenuSeparator5.Size = New System.Drawing.Size(328, 6)
        '
        'menuFilterSeparator1
        '
        menuFilterSeparator1.Name = "menuFilterSeparator1"
        menuFilterSeparator1.Size = New System.Drawing.Size(225, 6)
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(225, 6)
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
        'VOMenuMassSeparator1
        '
        VOMenuMassSeparator1.Name = "VOMenuMassSeparator1"
        VOMenuMassSeparator1.Size = New System.Drawing.Size(232, 6)
        '
        'VOMenuMassSeparator2
        '
        VOMenuMassSeparator2.Name = "VOMenuMassSeparator2"
        VOMenuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'VOMenuSeparator3
        '
        VOMenuSeparator3.Name = "VOMenuSeparator3"
        VOMenuSeparator3.Size = New System.Drawing.Size(336, 6)
        '
        'VOMenuSeparator4
        '
        VOMenuSeparator4.Name = "VOMenuSeparator4"
        VOMenuSeparator4.Size = New System.Drawing.Size(336, 6)
        '
        'SplitContainerSVO
        '
        Me.SplitContainerSVO.BackColor = System.Drawing.Color.LightSteelBlue
        Me.SplitContainerSVO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSVO.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerSVO.Name = "SplitContainerSVO"
        Me.SplitContainerSVO.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerSVO.Panel1
        '
        Me.SplitContainerSVO.Panel1.Controls.Add(Me.GridSVO)
        '
        'SplitContainerSVO.Panel2
        '
        Me.SplitContainerSVO.Panel2.Controls.Add(Me.GridVO)
        Me.SplitContainerSVO.Size = New System.Drawing.Size(978, 512)
        Me.SplitContainerSVO.SplitterDistance = 319
        Me.SplitContainerSVO.SplitterWidth = 5
        Me.SplitContainerSVO.TabIndex = 0
        '
        'GridSVO
        '
        Me.GridSVO.AllowUserToAddRows = False
        Me.GridSVO.AllowUserToChooseRows = True
        Me.GridSVO.AllowUserToDeleteRows = False
        Me.GridSVO.AllowUserToOrderColumns = True
        Me.GridSVO.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridSVO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridSVO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridSVO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridSVO.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridSVO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridSVO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridSVO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PR_CLOSE, Me.PR_LOAD, Me.PRIZ_138_TEXT, Me.SVO_N_PS, Me.SPR_ID, Me.D_PRED, Me.D_PRED_BANK, Me.D_ACCEPT, Me.N_ROWS, Me.N_SCHET, Me.KODS_IN_BANK, Me.KOR, Me.N_KOR, Me.FIO_BANK, Me.DOL_BANK, Me.FIO_RES_1, Me.DOL_RES_1, Me.FIO_RES_2, Me.DOL_RES_2, Me.DKOR, Me.SPR_GUID, Me.PRIZ_138, Me.D_LOAD, Me.D_AUTHORISE, Me.UPOLNOMB_ID, Me.UPOLNOMR_ID1})
        Me.GridSVO.ContextMenuStrip = Me.SVOContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridSVO.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridSVO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSVO.Legend = Nothing
        Me.GridSVO.Location = New System.Drawing.Point(0, 0)
        Me.GridSVO.Name = "GridSVO"
        Me.GridSVO.ReadOnly = True
        Me.GridSVO.RowHeadersVisible = False
        Me.GridSVO.RowHeadersWidth = 45
        Me.GridSVO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridSVO.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridSVO.RowTemplate.Height = 19
        Me.GridSVO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridSVO.Size = New System.Drawing.Size(978, 319)
        Me.GridSVO.TabIndex = 1
        '
        'SVOContextMenu
        '
        Me.SVOContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SVOMenuAdd, Me.SVOMenuEdit, Me.SVOMenuDelete, SVOMenuSeparator1, Me.SVOMenuLock, Me.SVOMenuAuthorisation, SVOMenuSeparator2, Me.SVOMenuMass, SVOMenuSeparator3, Me.SVOMenuView, Me.SVOMenuPrint, SVOMenuSeparator4, Me.SVOMenuCopyValue, Me.SVOMenuSearch, SVOMenuSeparator5, Me.SVOMenuFilter})
        Me.SVOContextMenu.Name = "contextMenu"
        Me.SVOContextMenu.Size = New System.Drawing.Size(332, 276)
        '
        'SVOMenuAdd
        '
        Me.SVOMenuAdd.DropDown = Me.SVOContextMenuAdd
        Me.SVOMenuAdd.Name = "SVOMenuAdd"
        Me.SVOMenuAdd.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuAdd.Text = "Добавить справку"
        '
        'SVOContextMenuAdd
        '
        Me.SVOContextMenuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SVOMenuAdd181, Me.SVOMenuAdd138, Me.SVOMenuAdd117, Me.SVOMenuAddSeparatorVO, Me.SVOMenuAddVO})
        Me.SVOContextMenuAdd.Name = "SPDContextMenuAdd"
        Me.SVOContextMenuAdd.OwnerItem = Me.SVOMenuAdd
        Me.SVOContextMenuAdd.Size = New System.Drawing.Size(294, 98)
        '
        'SVOMenuAdd181
        '
        Me.SVOMenuAdd181.Name = "SVOMenuAdd181"
        Me.SVOMenuAdd181.Size = New System.Drawing.Size(293, 22)
        Me.SVOMenuAdd181.Text = "Справка по форме АСВКБ"
        '
        'SVOMenuAdd138
        '
        Me.SVOMenuAdd138.Name = "SVOMenuAdd138"
        Me.SVOMenuAdd138.Size = New System.Drawing.Size(293, 22)
        Me.SVOMenuAdd138.Text = "Справка по форме Инструкции 138-И"
        '
        'SVOMenuAdd117
        '
        Me.SVOMenuAdd117.Name = "SVOMenuAdd117"
        Me.SVOMenuAdd117.Size = New System.Drawing.Size(293, 22)
        Me.SVOMenuAdd117.Text = "Справка по форме Инструкции 117-И"
        '
        'SVOMenuAddSeparatorVO
        '
        Me.SVOMenuAddSeparatorVO.Name = "SVOMenuAddSeparatorVO"
        Me.SVOMenuAddSeparatorVO.Size = New System.Drawing.Size(290, 6)
        '
        'SVOMenuAddVO
        '
        Me.SVOMenuAddVO.Name = "SVOMenuAddVO"
        Me.SVOMenuAddVO.Size = New System.Drawing.Size(293, 22)
        Me.SVOMenuAddVO.Text = "Валютная операция в текущую справку"
        '
        'SVOMenuEdit
        '
        Me.SVOMenuEdit.Name = "SVOMenuEdit"
        Me.SVOMenuEdit.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuEdit.Text = "Изменить справку (текущую строку)"
        '
        'SVOMenuDelete
        '
        Me.SVOMenuDelete.Name = "SVOMenuDelete"
        Me.SVOMenuDelete.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuDelete.Text = "Удалить справку"
        '
        'SVOMenuLock
        '
        Me.SVOMenuLock.Name = "SVOMenuLock"
        Me.SVOMenuLock.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuLock.Text = "Открыть/закрыть справку для редактирования"
        '
        'SVOMenuAuthorisation
        '
        Me.SVOMenuAuthorisation.Name = "SVOMenuAuthorisation"
        Me.SVOMenuAuthorisation.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuAuthorisation.Text = "Авторизовать/отменить справку"
        '
        'SVOMenuMass
        '
        Me.SVOMenuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SVOMenuMassDelete, SVOMenuMassSeparator1, Me.SVOMenuMassUnlock, Me.SVOMenuMassLock, Me.SVOMenuMassSeparator2, Me.SVOMenuMassAuthorisation, Me.SVOMenuMassUnauthorisation})
        Me.SVOMenuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.SVOMenuMass.Name = "SVOMenuMass"
        Me.SVOMenuMass.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuMass.Text = "Операции с выбранными объектами"
        '
        'SVOMenuMassDelete
        '
        Me.SVOMenuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.SVOMenuMassDelete.Name = "SVOMenuMassDelete"
        Me.SVOMenuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.SVOMenuMassDelete.Text = "Удалить"
        '
        'SVOMenuMassUnlock
        '
        Me.SVOMenuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.SVOMenuMassUnlock.Name = "SVOMenuMassUnlock"
        Me.SVOMenuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.SVOMenuMassUnlock.Text = "Открыть для редактирования"
        '
        'SVOMenuMassLock
        '
        Me.SVOMenuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.SVOMenuMassLock.Name = "SVOMenuMassLock"
        Me.SVOMenuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.SVOMenuMassLock.Text = "Закрыть для редактирования"
        '
        'SVOMenuMassSeparator2
        '
        Me.SVOMenuMassSeparator2.Name = "SVOMenuMassSeparator2"
        Me.SVOMenuMassSeparator2.Size = New System.Drawing.Size(232, 6)
        '
        'SVOMenuMassAuthorisation
        '
        Me.SVOMenuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.SVOMenuMassAuthorisation.Name = "SVOMenuMassAuthorisation"
        Me.SVOMenuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.SVOMenuMassAuthorisation.Text = "Авторизовать"
        '
        'SVOMenuMassUnauthorisation
        '
        Me.SVOMenuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.SVOMenuMassUnauthorisation.Name = "SVOMenuMassUnauthorisation"
        Me.SVOMenuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.SVOMenuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'SVOMenuView
        '
        Me.SVOMenuView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SVOMenuView.Name = "SVOMenuView"
        Me.SVOMenuView.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuView.Text = "Просмотр справки"
        '
        'SVOMenuPrint
        '
        Me.SVOMenuPrint.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SVOMenuPrint.Name = "SVOMenuPrint"
        Me.SVOMenuPrint.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuPrint.Text = "Печать справки"
        '
        'SVOMenuCopyValue
        '
        Me.SVOMenuCopyValue.Name = "SVOMenuCopyValue"
        Me.SVOMenuCopyValue.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'SVOMenuSearch
        '
        Me.SVOMenuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.SVOMenuSearch.Name = "SVOMenuSearch"
        Me.SVOMenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.SVOMenuSearch.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuSearch.Text = "Поиск"
        '
        'SVOMenuFilter
        '
        Me.SVOMenuFilter.DropDown = Me.SVOContextMenuFilter
        Me.SVOMenuFilter.Name = "SVOMenuFilter"
        Me.SVOMenuFilter.Size = New System.Drawing.Size(331, 22)
        Me.SVOMenuFilter.Text = "Фильтр"
        '
        'SVOContextMenuFilter
        '
        Me.SVOContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, menuFilterSeparator1, Me.menuFilterCurrentUK, ToolStripSeparator4, Me.menuFilterLawOptions, menuFilterSeparator2, Me.menuFilterKOR, menuFilterSeparator3, Me.menuFilterNoAuthorise})
        Me.SVOContextMenuFilter.Name = "ContextMenuFilter"
        Me.SVOContextMenuFilter.OwnerItem = Me.SVOMenuFilter
        Me.SVOContextMenuFilter.Size = New System.Drawing.Size(229, 138)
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
        Me.menuFilterLawOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilter181, Me.menuFilter138, Me.menuFilter117})
        Me.menuFilterLawOptions.Name = "menuFilterLawOptions"
        Me.menuFilterLawOptions.Size = New System.Drawing.Size(228, 22)
        Me.menuFilterLawOptions.Text = "Справки по форме"
        '
        'menuFilter181
        '
        Me.menuFilter181.Name = "menuFilter181"
        Me.menuFilter181.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter181.Text = "АСВКБ"
        '
        'menuFilter138
        '
        Me.menuFilter138.Name = "menuFilter138"
        Me.menuFilter138.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter138.Text = "Инструкция 138-И"
        '
        'menuFilter117
        '
        Me.menuFilter117.Name = "menuFilter117"
        Me.menuFilter117.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter117.Text = "Инструкция 117-И"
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
        'GridVO
        '
        Me.GridVO.AllowUserToAddRows = False
        Me.GridVO.AllowUserToChooseRows = True
        Me.GridVO.AllowUserToDeleteRows = False
        Me.GridVO.AllowUserToOrderColumns = True
        Me.GridVO.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.LightGray
        Me.GridVO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.GridVO.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridVO.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridVO.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridVO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GridVO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridVO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VO_BANK_ID, Me.VO_RESIDENT_ID, Me.VO_ID, Me.VO_PR_CLOSE, Me.VO_PR_LOAD, Me.NPP, Me.N_UVED, Me.D_UVED, Me.D_SPR, Me.DIRECTION, Me.KODOP, Me.VALP, Me.SUMP, Me.VO_N_SCHET, Me.N_PS, Me.N_DOG, Me.D_DOG, Me.VALK, Me.SUMK, Me.D_AVANS, Me.D_OZHID, Me.PR_PRED_DOC, Me.PRIM, Me.D_IZM_FOR_KOR, Me.D_SPR_DR_BANK, Me.PRIZ_BCARD, Me.VO_D_LOAD, Me.VO_D_AUTHORISE, Me.U_ISB_ID, Me.D_UNLOAD_SELNEZO, Me.SPR_ID_SELNEZO, Me.NPP_SELNEZO, Me.UNI_ID, Me.SCHET_ID})
        Me.GridVO.ContextMenuStrip = Me.VOContextMenu
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridVO.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridVO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVO.Legend = Nothing
        Me.GridVO.Location = New System.Drawing.Point(0, 0)
        Me.GridVO.Name = "GridVO"
        Me.GridVO.ReadOnly = True
        Me.GridVO.RowHeadersVisible = False
        Me.GridVO.RowHeadersWidth = 45
        Me.GridVO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridVO.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.GridVO.RowTemplate.Height = 19
        Me.GridVO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridVO.Size = New System.Drawing.Size(978, 188)
        Me.GridVO.TabIndex = 2
        '
        'VOContextMenu
        '
        Me.VOContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VOMenuAdd, Me.VOMenuEdit, Me.VOMenuDelete, VOMenuSeparator1, Me.VOMenuLock, Me.VOMenuAuthorisation, VOMenuSeparator2, Me.VOMenuMass, VOMenuSeparator3, Me.VOMenuCopyValue, Me.VOMenuSearch, VOMenuSeparator4, Me.VOMenuToOplata, VOMenuSeparator5, Me.VOMenuLog})
        Me.VOContextMenu.Name = "contextMenu"
        Me.VOContextMenu.Size = New System.Drawing.Size(340, 254)
        '
        'VOMenuAdd
        '
        Me.VOMenuAdd.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.VOMenuAdd.Name = "VOMenuAdd"
        Me.VOMenuAdd.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuAdd.Text = "Добавить валютную операцию в справку"
        '
        'VOMenuEdit
        '
        Me.VOMenuEdit.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.VOMenuEdit.Name = "VOMenuEdit"
        Me.VOMenuEdit.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuEdit.Text = "Изменить валютную операцию"
        '
        'VOMenuDelete
        '
        Me.VOMenuDelete.Name = "VOMenuDelete"
        Me.VOMenuDelete.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuDelete.Text = "Удалить валютную операцию"
        '
        'VOMenuLock
        '
        Me.VOMenuLock.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VOMenuLock.Name = "VOMenuLock"
        Me.VOMenuLock.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuLock.Text = "Открыть/закрыть документ для редактирования"
        '
        'VOMenuAuthorisation
        '
        Me.VOMenuAuthorisation.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VOMenuAuthorisation.Name = "VOMenuAuthorisation"
        Me.VOMenuAuthorisation.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuAuthorisation.Text = "Авторизовать/отменить документ"
        '
        'VOMenuMass
        '
        Me.VOMenuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VOMenuMassDelete, VOMenuMassSeparator1, Me.VOMenuMassUnlock, Me.VOMenuMassLock, VOMenuMassSeparator2, Me.VOMenuMassAuthorisation, Me.VOMenuMassUnauthorisation})
        Me.VOMenuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.VOMenuMass.Name = "VOMenuMass"
        Me.VOMenuMass.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuMass.Text = "Операции с выбранными объектами"
        '
        'VOMenuMassDelete
        '
        Me.VOMenuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.VOMenuMassDelete.Name = "VOMenuMassDelete"
        Me.VOMenuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.VOMenuMassDelete.Text = "Удалить"
        '
        'VOMenuMassUnlock
        '
        Me.VOMenuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.VOMenuMassUnlock.Name = "VOMenuMassUnlock"
        Me.VOMenuMassUnlock.Size = New System.Drawing.Size(235, 22)
        Me.VOMenuMassUnlock.Text = "Открыть для редактирования"
        '
        'VOMenuMassLock
        '
        Me.VOMenuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.VOMenuMassLock.Name = "VOMenuMassLock"
        Me.VOMenuMassLock.Size = New System.Drawing.Size(235, 22)
        Me.VOMenuMassLock.Text = "Закрыть для редактирования"
        '
        'VOMenuMassAuthorisation
        '
        Me.VOMenuMassAuthorisation.Image = My.Resources.Resources.img_actionVERIFY_24x24
        Me.VOMenuMassAuthorisation.Name = "VOMenuMassAuthorisation"
        Me.VOMenuMassAuthorisation.Size = New System.Drawing.Size(235, 22)
        Me.VOMenuMassAuthorisation.Text = "Авторизовать"
        '
        'VOMenuMassUnauthorisation
        '
        Me.VOMenuMassUnauthorisation.Image = My.Resources.Resources.img_actionUNVERIFY_24x24
        Me.VOMenuMassUnauthorisation.Name = "VOMenuMassUnauthorisation"
        Me.VOMenuMassUnauthorisation.Size = New System.Drawing.Size(235, 22)
        Me.VOMenuMassUnauthorisation.Text = "Отменить авторизацию"
        '
        'VOMenuCopyValue
        '
        Me.VOMenuCopyValue.Name = "VOMenuCopyValue"
        Me.VOMenuCopyValue.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'VOMenuSearch
        '
        Me.VOMenuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VOMenuSearch.Name = "VOMenuSearch"
        Me.VOMenuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.VOMenuSearch.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuSearch.Text = "Поиск"
        '
        'VOMenuToOplata
        '
        Me.VOMenuToOplata.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VOMenuToOplata.Image = My.Resources.Resources.img_Oplata
        Me.VOMenuToOplata.Name = "VOMenuToOplata"
        Me.VOMenuToOplata.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuToOplata.Text = "Перенос данных в платеж"
        '
        'VOMenuLog
        '
        Me.VOMenuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.VOMenuLog.Name = "VOMenuLog"
        Me.VOMenuLog.Size = New System.Drawing.Size(339, 22)
        Me.VOMenuLog.Text = "Журнал событий"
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
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle10
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle12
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
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.DefaultCellStyle = DataGridViewCellStyle13
        Me.PRIZ_138_TEXT.HeaderText = "Нормативный правовой акт Банка России"
        Me.PRIZ_138_TEXT.Name = "PRIZ_138_TEXT"
        Me.PRIZ_138_TEXT.ReadOnly = True
        Me.PRIZ_138_TEXT.Width = 90
        '
        'SVO_N_PS
        '
        Me.SVO_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SVO_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SVO_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SVO_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SVO_N_PS.DefaultCellStyle = DataGridViewCellStyle14
        Me.SVO_N_PS.HeaderText = "Общие для всех строк номер УК или номер / дата контракта (договора)"
        Me.SVO_N_PS.Name = "SVO_N_PS"
        Me.SVO_N_PS.ReadOnly = True
        Me.SVO_N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SVO_N_PS.Width = 175
        '
        'SPR_ID
        '
        Me.SPR_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle15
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
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle16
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
        Me.D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle17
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
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle18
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_ROWS.DefaultCellStyle = DataGridViewCellStyle19
        Me.N_ROWS.HeaderText = "Количество строк"
        Me.N_ROWS.Name = "N_ROWS"
        Me.N_ROWS.ReadOnly = True
        Me.N_ROWS.Width = 78
        '
        'N_SCHET
        '
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle20
        Me.N_SCHET.HeaderText = "Номер счета резидента"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_SCHET.Width = 137
        '
        'KODS_IN_BANK
        '
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle21
        Me.KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 120
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle22
        Me.KOR.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.HeaderText = "Признак корректировки"
        Me.KOR.Image = My.Resources.Resources.img_Check_16x16
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KOR.Width = 114
        '
        'N_KOR
        '
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.DefaultCellStyle = DataGridViewCellStyle23
        Me.N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.N_KOR.Name = "N_KOR"
        Me.N_KOR.ReadOnly = True
        '
        'FIO_BANK
        '
        Me.FIO_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_BANK.DataPropertyName = "FIO_BANK"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_BANK.DefaultCellStyle = DataGridViewCellStyle24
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
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_BANK.DefaultCellStyle = DataGridViewCellStyle25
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
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_RES_1.DefaultCellStyle = DataGridViewCellStyle26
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
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_RES_1.DefaultCellStyle = DataGridViewCellStyle27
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
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_RES_2.DefaultCellStyle = DataGridViewCellStyle28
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
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOL_RES_2.DefaultCellStyle = DataGridViewCellStyle29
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
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle30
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
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_GUID.DefaultCellStyle = DataGridViewCellStyle31
        Me.SPR_GUID.HeaderText = "Уникальный идентификатор СВО"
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
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle32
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
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle33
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
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_AUTHORISE.HeaderText = "D_AUTHORISE"
        Me.D_AUTHORISE.Name = "D_AUTHORISE"
        Me.D_AUTHORISE.ReadOnly = True
        Me.D_AUTHORISE.Visible = False
        '
        'UPOLNOMB_ID
        '
        Me.UPOLNOMB_ID.AllowUserToSee = False
        Me.UPOLNOMB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UPOLNOMB_ID.DataPropertyName = "UPOLNOMB_ID"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMB_ID.DefaultCellStyle = DataGridViewCellStyle35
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
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UPOLNOMR_ID1.DefaultCellStyle = DataGridViewCellStyle36
        Me.UPOLNOMR_ID1.HeaderText = "UPOLNOMR_ID1"
        Me.UPOLNOMR_ID1.Name = "UPOLNOMR_ID1"
        Me.UPOLNOMR_ID1.ReadOnly = True
        Me.UPOLNOMR_ID1.Visible = False
        '
        'VO_BANK_ID
        '
        Me.VO_BANK_ID.AllowUserToSee = False
        Me.VO_BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_BANK_ID.DefaultCellStyle = DataGridViewCellStyle37
        Me.VO_BANK_ID.HeaderText = "VO_BANK_ID"
        Me.VO_BANK_ID.IsPrimaryKey = True
        Me.VO_BANK_ID.Name = "VO_BANK_ID"
        Me.VO_BANK_ID.ReadOnly = True
        Me.VO_BANK_ID.Visible = False
        '
        'VO_RESIDENT_ID
        '
        Me.VO_RESIDENT_ID.AllowUserToSee = False
        Me.VO_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle38
        Me.VO_RESIDENT_ID.HeaderText = "VO_RESIDENT_ID"
        Me.VO_RESIDENT_ID.IsPrimaryKey = True
        Me.VO_RESIDENT_ID.Name = "VO_RESIDENT_ID"
        Me.VO_RESIDENT_ID.ReadOnly = True
        Me.VO_RESIDENT_ID.Visible = False
        '
        'VO_ID
        '
        Me.VO_ID.AllowUserToSee = False
        Me.VO_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_ID.DataPropertyName = "VO_ID"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_ID.DefaultCellStyle = DataGridViewCellStyle39
        Me.VO_ID.HeaderText = "VO_ID"
        Me.VO_ID.IsPrimaryKey = True
        Me.VO_ID.Name = "VO_ID"
        Me.VO_ID.ReadOnly = True
        Me.VO_ID.Visible = False
        Me.VO_ID.Width = 60
        '
        'VO_PR_CLOSE
        '
        Me.VO_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_PR_CLOSE.ColumnHeaderVisible = False
        Me.VO_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = Nothing
        Me.VO_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle40
        Me.VO_PR_CLOSE.HeaderText = "Документ закрыт для редактирования"
        Me.VO_PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.VO_PR_CLOSE.Name = "VO_PR_CLOSE"
        Me.VO_PR_CLOSE.ReadOnly = True
        Me.VO_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.VO_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VO_PR_CLOSE.Width = 30
        '
        'VO_PR_LOAD
        '
        Me.VO_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_PR_LOAD.ColumnHeaderVisible = False
        Me.VO_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.NullValue = Nothing
        Me.VO_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle41
        Me.VO_PR_LOAD.HeaderText = "Документ загружен из АБС"
        Me.VO_PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.VO_PR_LOAD.Name = "VO_PR_LOAD"
        Me.VO_PR_LOAD.ReadOnly = True
        Me.VO_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.VO_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.VO_PR_LOAD.Width = 30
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
        'N_UVED
        '
        Me.N_UVED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_UVED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_UVED.DataPropertyName = "N_UVED"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_UVED.DefaultCellStyle = DataGridViewCellStyle43
        Me.N_UVED.HeaderText = "Номер документа"
        Me.N_UVED.Name = "N_UVED"
        Me.N_UVED.ReadOnly = True
        Me.N_UVED.Width = 150
        '
        'D_UVED
        '
        Me.D_UVED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UVED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UVED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UVED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_UVED.DataPropertyName = "D_UVED"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Format = "dd.MM.yyyy"
        DataGridViewCellStyle44.NullValue = Nothing
        Me.D_UVED.DefaultCellStyle = DataGridViewCellStyle44
        Me.D_UVED.HeaderText = "Дата документа"
        Me.D_UVED.Name = "D_UVED"
        Me.D_UVED.ReadOnly = True
        Me.D_UVED.Width = 80
        '
        'D_SPR
        '
        Me.D_SPR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_SPR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_SPR.DataPropertyName = "D_SPR"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.Format = "dd.MM.yyyy"
        Me.D_SPR.DefaultCellStyle = DataGridViewCellStyle45
        Me.D_SPR.HeaderText = "Дата операции"
        Me.D_SPR.Name = "D_SPR"
        Me.D_SPR.ReadOnly = True
        Me.D_SPR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_SPR.Width = 80
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle46
        Me.DIRECTION.HeaderText = "Направление платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 85
        '
        'KODOP
        '
        Me.KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle47
        Me.KODOP.HeaderText = "Код вида операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 75
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle48
        Me.VALP.HeaderText = "Код валюты операции"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 72
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle49
        Me.SUMP.HeaderText = "Сумма операции"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        Me.SUMP.Width = 80
        '
        'VO_N_SCHET
        '
        Me.VO_N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_N_SCHET.DefaultCellStyle = DataGridViewCellStyle50
        Me.VO_N_SCHET.HeaderText = "Номер счета резидента"
        Me.VO_N_SCHET.Name = "VO_N_SCHET"
        Me.VO_N_SCHET.ReadOnly = True
        Me.VO_N_SCHET.Visible = False
        Me.VO_N_SCHET.Width = 137
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle51
        Me.N_PS.HeaderText = "Номер УК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 150
        '
        'N_DOG
        '
        Me.N_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_DOG.DataPropertyName = "N_DOG"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_DOG.DefaultCellStyle = DataGridViewCellStyle52
        Me.N_DOG.HeaderText = "Номер договора (контракта)"
        Me.N_DOG.Name = "N_DOG"
        Me.N_DOG.ReadOnly = True
        Me.N_DOG.Width = 150
        '
        'D_DOG
        '
        Me.D_DOG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOG.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_DOG.DataPropertyName = "D_DOG"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.Format = "dd.MM.yyyy"
        DataGridViewCellStyle53.NullValue = Nothing
        Me.D_DOG.DefaultCellStyle = DataGridViewCellStyle53
        Me.D_DOG.HeaderText = "Дата договора (контракта)"
        Me.D_DOG.Name = "D_DOG"
        Me.D_DOG.ReadOnly = True
        Me.D_DOG.Width = 120
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle54
        Me.VALK.HeaderText = "Код валюты контракта (договора)" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Width = 97
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle55.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle55
        Me.SUMK.HeaderText = "Сумма операции в валюте контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 133
        '
        'D_AVANS
        '
        Me.D_AVANS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle56.Format = "dd.MM.yyyy"
        DataGridViewCellStyle56.NullValue = Nothing
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle56
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        Me.D_AVANS.Width = 88
        '
        'D_OZHID
        '
        Me.D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle57
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 88
        '
        'PR_PRED_DOC
        '
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle58
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle59
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 165
        '
        'D_IZM_FOR_KOR
        '
        Me.D_IZM_FOR_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_IZM_FOR_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_IZM_FOR_KOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_IZM_FOR_KOR.DataPropertyName = "D_IZM_FOR_KOR"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle60.Format = "dd.MM.yyyy"
        DataGridViewCellStyle60.NullValue = Nothing
        Me.D_IZM_FOR_KOR.DefaultCellStyle = DataGridViewCellStyle60
        Me.D_IZM_FOR_KOR.HeaderText = "Дата документа-основания корректировки ВО"
        Me.D_IZM_FOR_KOR.Name = "D_IZM_FOR_KOR"
        Me.D_IZM_FOR_KOR.ReadOnly = True
        Me.D_IZM_FOR_KOR.Width = 137
        '
        'D_SPR_DR_BANK
        '
        Me.D_SPR_DR_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR_DR_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR_DR_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_SPR_DR_BANK.DataPropertyName = "D_SPR_DR_BANK"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle61.Format = "dd.MM.yyyy"
        DataGridViewCellStyle61.NullValue = Nothing
        Me.D_SPR_DR_BANK.DefaultCellStyle = DataGridViewCellStyle61
        Me.D_SPR_DR_BANK.HeaderText = "Дата принятия СВО Банком третьего лица" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.D_SPR_DR_BANK.Name = "D_SPR_DR_BANK"
        Me.D_SPR_DR_BANK.ReadOnly = True
        Me.D_SPR_DR_BANK.Width = 112
        '
        'PRIZ_BCARD
        '
        Me.PRIZ_BCARD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_BCARD.DataPropertyName = "PRIZ_BCARD"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.NullValue = Nothing
        Me.PRIZ_BCARD.DefaultCellStyle = DataGridViewCellStyle62
        Me.PRIZ_BCARD.HeaderText = "Признак использования банковской карты при списании"
        Me.PRIZ_BCARD.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_BCARD.Name = "PRIZ_BCARD"
        Me.PRIZ_BCARD.ReadOnly = True
        Me.PRIZ_BCARD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_BCARD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_BCARD.Visible = False
        Me.PRIZ_BCARD.Width = 162
        '
        'VO_D_LOAD
        '
        Me.VO_D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VO_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.VO_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.Format = "dd.MM.yyyy"
        DataGridViewCellStyle63.NullValue = Nothing
        Me.VO_D_LOAD.DefaultCellStyle = DataGridViewCellStyle63
        Me.VO_D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.VO_D_LOAD.Name = "VO_D_LOAD"
        Me.VO_D_LOAD.ReadOnly = True
        Me.VO_D_LOAD.Visible = False
        Me.VO_D_LOAD.Width = 69
        '
        'VO_D_AUTHORISE
        '
        Me.VO_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VO_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VO_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.VO_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.Format = "dd.MM.yyyy"
        Me.VO_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle64
        Me.VO_D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.VO_D_AUTHORISE.Name = "VO_D_AUTHORISE"
        Me.VO_D_AUTHORISE.ReadOnly = True
        Me.VO_D_AUTHORISE.Visible = False
        Me.VO_D_AUTHORISE.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle65
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор строки СВО"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 260
        '
        'D_UNLOAD_SELNEZO
        '
        Me.D_UNLOAD_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_UNLOAD_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_UNLOAD_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_UNLOAD_SELNEZO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_UNLOAD_SELNEZO.DataPropertyName = "D_UNLOAD_SELNEZO"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle66.Format = "dd.MM.yyyy"
        Me.D_UNLOAD_SELNEZO.DefaultCellStyle = DataGridViewCellStyle66
        Me.D_UNLOAD_SELNEZO.HeaderText = "Дата выгрузки в ВК УВЭД"
        Me.D_UNLOAD_SELNEZO.Name = "D_UNLOAD_SELNEZO"
        Me.D_UNLOAD_SELNEZO.ReadOnly = True
        Me.D_UNLOAD_SELNEZO.Visible = False
        Me.D_UNLOAD_SELNEZO.Width = 88
        '
        'SPR_ID_SELNEZO
        '
        Me.SPR_ID_SELNEZO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID_SELNEZO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID_SELNEZO.DataPropertyName = "SPR_ID_SELNEZO"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID_SELNEZO.DefaultCellStyle = DataGridViewCellStyle67
        Me.SPR_ID_SELNEZO.HeaderText = "Номер СВО в ВК УВЭД"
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
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_SELNEZO.DefaultCellStyle = DataGridViewCellStyle68
        Me.NPP_SELNEZO.HeaderText = "Номер строки СВО в ВК УВЭД"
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
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle69
        Me.UNI_ID.HeaderText = "Уникальный идентификатор строки СВО в ВК УВЭД"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        Me.UNI_ID.Width = 214
        '
        'SCHET_ID
        '
        Me.SCHET_ID.AllowUserToSee = False
        Me.SCHET_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SCHET_ID.DataPropertyName = "SCHET_ID"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SCHET_ID.DefaultCellStyle = DataGridViewCellStyle70
        Me.SCHET_ID.HeaderText = "SCHET_ID"
        Me.SCHET_ID.Name = "SCHET_ID"
        Me.SCHET_ID.ReadOnly = True
        Me.SCHET_ID.Visible = False
        '
        'FrmMDI_SVO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.SplitContainerSVO)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Icon = My.Resources.Resources.ico_SVO
        Me.Name = "FrmMDI_SVO"
        Me.Text = "Справки о валютных операциях"
        Me.SplitContainerSVO.Panel1.ResumeLayout(False)
        Me.SplitContainerSVO.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerSVO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerSVO.ResumeLayout(False)
        CType(Me.GridSVO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SVOContextMenu.ResumeLayout(False)
        Me.SVOContextMenuAdd.ResumeLayout(False)
        Me.SVOContextMenuFilter.ResumeLayout(False)
        CType(Me.GridVO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.VOContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
