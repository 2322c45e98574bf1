Partial Class FrmMDI_UK
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator3 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator4 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator6 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator5 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator7 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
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
        Me.GridUK = New BCCAS.Data.GridView()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuAdd = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAddUK_Contract = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAddUK_Credit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDeleteAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDeleteAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassAuthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnauthorisation = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuViewVBK_R1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPrintVBK_R1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuViewVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuPrintVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuReportMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMakeXmlESKR = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMakeXmlVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuToUK_ToPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuFilter = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuFilterAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFilterContract = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterCredit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFilterLawOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter138 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilter117 = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFilterOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFilterAccept = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuFilterSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuFilterNoAuthorise = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentsContextMenuFilterTest = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Progress = New System.Windows.Forms.ProgressBar()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IS_CONTRACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.PS_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB_OFORM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SALDO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZADOL_DEBT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SALDO_OPL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SALDO_PD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_USLUG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.CHECK_321P = New BCCAS.Data.GridViewImageColumn()
        Me.D_OFORM_PEREVOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_SALDO = New BCCAS.Data.GridViewImageColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_NOT_USE = New BCCAS.Data.GridViewTextBoxColumn()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.DocumentsContextMenuAdd.SuspendLayout()
        Me.DocumentsContextMenuFilter.SuspendLayout()
        Me.DocumentsContextMenuFilterTest.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuSeparator1
        '
        menuSeparator1.Name = "menuSeparator1"
        menuSeparator1.Size = New System.Drawing.Size(338, 6)
        '
        'menuSeparator2
        '
        menuSeparator2.Name = "menuSeparator2"
        menuSeparator2.Size = New System.Drawing.Size(338, 6)
        '
        'menuSeparator3
        '
        menuSeparator3.Name = "menuSeparator3"
        menuSeparator3.Size = New System.Drawing.Size(338, 6)
        '
        'menuSeparator4
        '
        menuSeparator4.Name = "menuSeparator4"
        menuSeparator4.Size = New System.Drawing.Size(338, 6)
        '
        'menuSeparator6
        '
        menuSeparator6.Name = "menuSeparator6"
        menuSeparator6.Size = New System.Drawing.Size(338, 6)
        '
        'menuSeparator5
        '
        menuSeparator5.Name = "menuSeparator5"
        menuSeparator5.Size = New System.Drawing.Size(338, 6)
        '
        'menuSeparator7
        '
        menuSeparator7.Name = "menuSeparator7"
        menuSeparator7.Size = New System.Drawing.Size(338, 6)
        '
        'ToolStripSeparator1
        '
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(338, 6)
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
        'ToolStripSeparator2
        '
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(338, 6)
        '
        'GridUK
        '
        Me.GridUK.AllowUserToAddRows = False
        Me.GridUK.AllowUserToChooseRows = True
        Me.GridUK.AllowUserToDeleteRows = False
        Me.GridUK.AllowUserToOrderColumns = True
        Me.GridUK.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridUK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridUK.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridUK.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridUK.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridUK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridUK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridUK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.PS_ID, Me.IS_CONTRACT, Me.PR_CLOSE, Me.PR_LOAD, Me.PS_TYPE, Me.ACT, Me.NAMEB_OFORM, Me.N_PS, Me.D_PS, Me.SALDO, Me.ZADOL_DEBT, Me.SALDO_OPL, Me.SALDO_PD, Me.D_PRED, Me.IN_PART_NAMEP, Me.IN_PART_KODS, Me.IN_PART_KODS_NAME, Me.N_KONTR, Me.D_KONTR, Me.VALK, Me.SUMK, Me.D_END, Me.R3_G7, Me.F2_R3_G8, Me.F2_R3_G10___F2_R3_1_G9, Me.VID_USLUG, Me.CHECK_321P, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE, Me.N_PS_MOD_LAST, Me.D_PS_MOD_LAST, Me.N_PS_DR, Me.F1_VBK_R7_2_1_PRIZ, Me.F1_7_2_KOD_DAYS, Me.F2_R61_G1___F2_R8_1_G1, Me.F2_R61_G2___F2_R8_1_G2, Me.F2_R61_G3___F2_R8_1_G3, Me.F2_R61_G4___F2_R8_1_G4, Me.F2_R62_G1___F2_R8_3_G1, Me.F2_R62_G2___F2_R8_3_G2, Me.F2_R66_INVEST___F2_R9_3_INVEST, Me.F2_R67_SUM___F2_R9_4_SUM, Me.PRIM, Me.PR_SALDO, Me.DKOR, Me.D_LOAD, Me.D_AUTHORISE, Me.U_ISB_ID, Me.PRIZ_138, Me.PRIZ_NOT_USE})
        Me.GridUK.ContextMenuStrip = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridUK.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridUK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUK.Legend = Nothing
        Me.GridUK.Location = New System.Drawing.Point(0, 0)
        Me.GridUK.Name = "GridUK"
        Me.GridUK.ReadOnly = True
        Me.GridUK.RowHeadersVisible = False
        Me.GridUK.RowHeadersWidth = 45
        Me.GridUK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridUK.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridUK.RowTemplate.Height = 19
        Me.GridUK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUK.Size = New System.Drawing.Size(978, 512)
        Me.GridUK.TabIndex = 0
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, Me.menuDeleteAll, menuSeparator1, Me.menuLock, Me.menuAuthorisation, ToolStripSeparator2, Me.menuMass, menuSeparator2, Me.menuViewVBK_R1, Me.menuPrintVBK_R1, Me.menuViewVBK, Me.menuPrintVBK, menuSeparator3, Me.menuReportMain, ToolStripSeparator1, Me.menuMakeXmlESKR, Me.menuMakeXmlVBK, menuSeparator4, Me.menuClose, Me.menuToUK_ToPS, menuSeparator5, Me.menuCopyValue, Me.menuSearch, menuSeparator6, Me.menuFilter, menuSeparator7, Me.menuLog})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(342, 498)
        '
        'menuAdd
        '
        Me.menuAdd.DropDown = Me.DocumentsContextMenuAdd
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(341, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'DocumentsContextMenuAdd
        '
        Me.DocumentsContextMenuAdd.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAddUK_Contract, Me.menuAddUK_Credit})
        Me.DocumentsContextMenuAdd.Name = "SPDContextMenuAdd"
        Me.DocumentsContextMenuAdd.OwnerItem = Me.menuAdd
        Me.DocumentsContextMenuAdd.Size = New System.Drawing.Size(241, 48)
        '
        'menuAddUK_Contract
        '
        Me.menuAddUK_Contract.Name = "menuAddUK_Contract"
        Me.menuAddUK_Contract.Size = New System.Drawing.Size(240, 22)
        Me.menuAddUK_Contract.Text = "Учтенный контракт"
        '
        'menuAddUK_Credit
        '
        Me.menuAddUK_Credit.Name = "menuAddUK_Credit"
        Me.menuAddUK_Credit.Size = New System.Drawing.Size(240, 22)
        Me.menuAddUK_Credit.Text = "Учтенный кредитный договор"
        '
        'menuEdit
        '
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(341, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(341, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'menuDeleteAll
        '
        Me.menuDeleteAll.Name = "menuDeleteAll"
        Me.menuDeleteAll.Size = New System.Drawing.Size(341, 22)
        Me.menuDeleteAll.Text = "Удалить досье УК"
        '
        'menuLock
        '
        Me.menuLock.Name = "menuLock"
        Me.menuLock.Size = New System.Drawing.Size(341, 22)
        Me.menuLock.Text = "Открыть/закрыть для редактирования"
        '
        'menuAuthorisation
        '
        Me.menuAuthorisation.Name = "menuAuthorisation"
        Me.menuAuthorisation.Size = New System.Drawing.Size(341, 22)
        Me.menuAuthorisation.Text = "Авторизовать/отменить документ"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, Me.menuMassDeleteAll, menuMassSeparator1, Me.menuMassUnlock, Me.menuMassLock, menuMassSeparator2, Me.menuMassAuthorisation, Me.menuMassUnauthorisation})
        Me.menuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(341, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(235, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'menuMassDeleteAll
        '
        Me.menuMassDeleteAll.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDeleteAll.Name = "menuMassDeleteAll"
        Me.menuMassDeleteAll.Size = New System.Drawing.Size(235, 22)
        Me.menuMassDeleteAll.Text = "Удалить досье УК"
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
        'menuViewVBK_R1
        '
        Me.menuViewVBK_R1.Name = "menuViewVBK_R1"
        Me.menuViewVBK_R1.Size = New System.Drawing.Size(341, 22)
        Me.menuViewVBK_R1.Text = "Просмотр раздела I «Учетная информация» ВБК"
        '
        'menuPrintVBK_R1
        '
        Me.menuPrintVBK_R1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuPrintVBK_R1.Name = "menuPrintVBK_R1"
        Me.menuPrintVBK_R1.Size = New System.Drawing.Size(341, 22)
        Me.menuPrintVBK_R1.Text = "Печать раздела I «Учетная информация» ВБК"
        '
        'menuViewVBK
        '
        Me.menuViewVBK.Name = "menuViewVBK"
        Me.menuViewVBK.Size = New System.Drawing.Size(341, 22)
        Me.menuViewVBK.Text = "Просмотр ВБК"
        '
        'menuPrintVBK
        '
        Me.menuPrintVBK.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuPrintVBK.Name = "menuPrintVBK"
        Me.menuPrintVBK.Size = New System.Drawing.Size(341, 22)
        Me.menuPrintVBK.Text = "Печать ВБК"
        '
        'menuReportMain
        '
        Me.menuReportMain.Name = "menuReportMain"
        Me.menuReportMain.Size = New System.Drawing.Size(341, 22)
        Me.menuReportMain.Text = "Основная информация по УК"
        '
        'menuMakeXmlESKR
        '
        Me.menuMakeXmlESKR.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuMakeXmlESKR.Name = "menuMakeXmlESKR"
        Me.menuMakeXmlESKR.Size = New System.Drawing.Size(341, 22)
        Me.menuMakeXmlESKR.Text = "Сформировать XML-файл ЭСКР"
        '
        'menuMakeXmlVBK
        '
        Me.menuMakeXmlVBK.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuMakeXmlVBK.Name = "menuMakeXmlVBK"
        Me.menuMakeXmlVBK.Size = New System.Drawing.Size(341, 22)
        Me.menuMakeXmlVBK.Text = "Сформировать XML-файл ВБК"
        '
        'menuClose
        '
        Me.menuClose.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuClose.Name = "menuClose"
        Me.menuClose.Size = New System.Drawing.Size(341, 22)
        Me.menuClose.Text = "Снять с учета"
        '
        'menuToUK_ToPS
        '
        Me.menuToUK_ToPS.Name = "menuToUK_ToPS"
        Me.menuToUK_ToPS.Size = New System.Drawing.Size(341, 22)
        Me.menuToUK_ToPS.Text = "Приведение ПС к форме Инструкции № 181-И"
        '
        'menuCopyValue
        '
        Me.menuCopyValue.Name = "menuCopyValue"
        Me.menuCopyValue.Size = New System.Drawing.Size(341, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(341, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'menuFilter
        '
        Me.menuFilter.DropDown = Me.DocumentsContextMenuFilter
        Me.menuFilter.Name = "menuFilter"
        Me.menuFilter.Size = New System.Drawing.Size(341, 22)
        Me.menuFilter.Text = "Фильтр"
        '
        'DocumentsContextMenuFilter
        '
        Me.DocumentsContextMenuFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilterAll, Me.menuFilterSeparator1, Me.menuFilterContract, Me.menuFilterCredit, Me.menuFilterSeparator2, Me.menuFilterLawOptions, Me.menuFilterSeparator3, Me.menuFilterOpen, Me.menuFilterClose, Me.menuFilterSeparator4, Me.menuFilterAccept, Me.menuFilterSeparator5, Me.menuFilterNoAuthorise})
        Me.DocumentsContextMenuFilter.Name = "ContextMenuStrip1"
        Me.DocumentsContextMenuFilter.OwnerItem = Me.menuFilter
        Me.DocumentsContextMenuFilter.Size = New System.Drawing.Size(327, 210)
        '
        'menuFilterAll
        '
        Me.menuFilterAll.Checked = True
        Me.menuFilterAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.menuFilterAll.Name = "menuFilterAll"
        Me.menuFilterAll.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterAll.Text = "Все УК"
        '
        'menuFilterSeparator1
        '
        Me.menuFilterSeparator1.Name = "menuFilterSeparator1"
        Me.menuFilterSeparator1.Size = New System.Drawing.Size(323, 6)
        '
        'menuFilterContract
        '
        Me.menuFilterContract.Name = "menuFilterContract"
        Me.menuFilterContract.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterContract.Text = "Контракты"
        '
        'menuFilterCredit
        '
        Me.menuFilterCredit.Name = "menuFilterCredit"
        Me.menuFilterCredit.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterCredit.Text = "Кредитные договоры"
        '
        'menuFilterSeparator2
        '
        Me.menuFilterSeparator2.Name = "menuFilterSeparator2"
        Me.menuFilterSeparator2.Size = New System.Drawing.Size(323, 6)
        '
        'menuFilterLawOptions
        '
        Me.menuFilterLawOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFilter181, Me.menuFilter138, Me.menuFilter117})
        Me.menuFilterLawOptions.Name = "menuFilterLawOptions"
        Me.menuFilterLawOptions.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterLawOptions.Text = "Документы по форме"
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
        'menuFilter117
        '
        Me.menuFilter117.Name = "menuFilter117"
        Me.menuFilter117.Size = New System.Drawing.Size(175, 22)
        Me.menuFilter117.Text = "Инструкция 117-И"
        '
        'menuFilterSeparator3
        '
        Me.menuFilterSeparator3.Name = "menuFilterSeparator3"
        Me.menuFilterSeparator3.Size = New System.Drawing.Size(323, 6)
        '
        'menuFilterOpen
        '
        Me.menuFilterOpen.Name = "menuFilterOpen"
        Me.menuFilterOpen.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterOpen.Text = "Стоящие на учете"
        '
        'menuFilterClose
        '
        Me.menuFilterClose.Name = "menuFilterClose"
        Me.menuFilterClose.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterClose.Text = "Снятые с учета"
        '
        'menuFilterSeparator4
        '
        Me.menuFilterSeparator4.Name = "menuFilterSeparator4"
        Me.menuFilterSeparator4.Size = New System.Drawing.Size(323, 6)
        '
        'menuFilterAccept
        '
        Me.menuFilterAccept.Name = "menuFilterAccept"
        Me.menuFilterAccept.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterAccept.Text = "Принятые на обслуживание из другого банка"
        '
        'menuFilterSeparator5
        '
        Me.menuFilterSeparator5.Name = "menuFilterSeparator5"
        Me.menuFilterSeparator5.Size = New System.Drawing.Size(323, 6)
        '
        'menuFilterNoAuthorise
        '
        Me.menuFilterNoAuthorise.Name = "menuFilterNoAuthorise"
        Me.menuFilterNoAuthorise.Size = New System.Drawing.Size(326, 22)
        Me.menuFilterNoAuthorise.Text = "Неавторизованные"
        '
        'menuLog
        '
        Me.menuLog.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuLog.Name = "menuLog"
        Me.menuLog.Size = New System.Drawing.Size(341, 22)
        Me.menuLog.Text = "Журнал событий"
        '
        'DocumentsContextMenuFilterTest
        '
        Me.DocumentsContextMenuFilterTest.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem5, Me.ToolStripMenuItem9, Me.ToolStripSeparator4, Me.ToolStripMenuItem13, Me.ToolStripSeparator5, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripSeparator6, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripSeparator7, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripSeparator10, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripTextBox1})
        Me.DocumentsContextMenuFilterTest.Name = "ContextMenuStrip1"
        Me.DocumentsContextMenuFilterTest.Size = New System.Drawing.Size(267, 345)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ToolStripMenuItem1.Enabled = False
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem1.Text = "По типу"
        Me.ToolStripMenuItem1.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripMenuItem2.Text = "Все"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripMenuItem3.Text = "Контракты"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(191, 22)
        Me.ToolStripMenuItem4.Text = "Кредитные договоры"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.ToolStripMenuItem5.Enabled = False
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem5.Text = "По статусу"
        Me.ToolStripMenuItem5.Visible = False
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem6.Text = "Все"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem7.Text = "Принятые на учет"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem8.Text = "Снятые с учета"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12})
        Me.ToolStripMenuItem9.Enabled = False
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem9.Text = "По способу загруки в систему"
        Me.ToolStripMenuItem9.Visible = False
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem10.Text = "Все"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem11.Text = "Загруженные из внешней ИС"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem12.Text = "Неавторизованные"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(263, 6)
        Me.ToolStripSeparator4.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Checked = True
        Me.ToolStripMenuItem13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem13.Text = "Все"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(263, 6)
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem14.Text = "Учтённые контракты"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem15.Text = "Учтённые кредитные договоры"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(263, 6)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem16.Text = "Принятые на учет  /  Открытые ПС"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem17.Text = "Снятые с учета  /  Закрытые ПС"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(263, 6)
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem18.Text = "Неавторизованные"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem19.Text = "Авторизованные"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem20.Text = "Введенные вручную"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(263, 6)
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem21.Text = "Принятые на обслуживание"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(266, 22)
        Me.ToolStripMenuItem22.Text = "Первично поставленные на учет"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1.Text = "Быстрый поиск"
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
        'IS_CONTRACT
        '
        Me.IS_CONTRACT.AllowUserToSee = False
        Me.IS_CONTRACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IS_CONTRACT.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.DefaultCellStyle = DataGridViewCellStyle8
        Me.IS_CONTRACT.HeaderText = "IS_CONTRACT"
        Me.IS_CONTRACT.Name = "IS_CONTRACT"
        Me.IS_CONTRACT.ReadOnly = True
        Me.IS_CONTRACT.Visible = False
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = Nothing
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle10
        Me.PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PR_LOAD.Name = "PR_LOAD"
        Me.PR_LOAD.ReadOnly = True
        Me.PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_LOAD.Width = 30
        '
        'PS_TYPE
        '
        Me.PS_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_TYPE.DataPropertyName = "PS_TYPE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.DefaultCellStyle = DataGridViewCellStyle11
        Me.PS_TYPE.HeaderText = "Тип документа"
        Me.PS_TYPE.Name = "PS_TYPE"
        Me.PS_TYPE.ReadOnly = True
        Me.PS_TYPE.Width = 70
        '
        'ACT
        '
        Me.ACT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ACT.DataPropertyName = "ACT"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.DefaultCellStyle = DataGridViewCellStyle12
        Me.ACT.HeaderText = "Нормативный правовой акт Банка России"
        Me.ACT.Name = "ACT"
        Me.ACT.ReadOnly = True
        Me.ACT.Width = 90
        '
        'NAMEB_OFORM
        '
        Me.NAMEB_OFORM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB_OFORM.DataPropertyName = "NAMEB_OFORM"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.DefaultCellStyle = DataGridViewCellStyle13
        Me.NAMEB_OFORM.HeaderText = "Наименование банка УК ( ПС )"
        Me.NAMEB_OFORM.Name = "NAMEB_OFORM"
        Me.NAMEB_OFORM.ReadOnly = True
        Me.NAMEB_OFORM.Visible = False
        Me.NAMEB_OFORM.Width = 265
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle14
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
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_PS.HeaderText = "Дата постановки на учёт"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS.Width = 85
        '
        'SALDO
        '
        Me.SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SALDO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SALDO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SALDO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SALDO.DataPropertyName = "SALDO"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.SALDO.DefaultCellStyle = DataGridViewCellStyle16
        Me.SALDO.HeaderText = "Сальдо расчетов / Задолженность"
        Me.SALDO.Name = "SALDO"
        Me.SALDO.ReadOnly = True
        Me.SALDO.ToolTipText = "Для контрактов: Сумма платежей - Сумма по ПД" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для  договоров: Начальная зад" & _
    "олженность + Сумма платежей - Сумма по ПД"
        Me.SALDO.Visible = False
        Me.SALDO.Width = 113
        '
        'ZADOL_DEBT
        '
        Me.ZADOL_DEBT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ZADOL_DEBT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ZADOL_DEBT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZADOL_DEBT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.ZADOL_DEBT.DataPropertyName = "ZADOL_DEBT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.ZADOL_DEBT.DefaultCellStyle = DataGridViewCellStyle17
        Me.ZADOL_DEBT.HeaderText = "Задолженность (начальная)"
        Me.ZADOL_DEBT.Name = "ZADOL_DEBT"
        Me.ZADOL_DEBT.ReadOnly = True
        Me.ZADOL_DEBT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZADOL_DEBT.Visible = False
        '
        'SALDO_OPL
        '
        Me.SALDO_OPL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SALDO_OPL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SALDO_OPL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SALDO_OPL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SALDO_OPL.DataPropertyName = "SALDO_OPL"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N2"
        Me.SALDO_OPL.DefaultCellStyle = DataGridViewCellStyle18
        Me.SALDO_OPL.HeaderText = "Сальдо расчетов / Задолженность (Сумма платежей)"
        Me.SALDO_OPL.Name = "SALDO_OPL"
        Me.SALDO_OPL.ReadOnly = True
        Me.SALDO_OPL.ToolTipText = "Графа 3 - Графа 4"
        Me.SALDO_OPL.Visible = False
        Me.SALDO_OPL.Width = 131
        '
        'SALDO_PD
        '
        Me.SALDO_PD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SALDO_PD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SALDO_PD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SALDO_PD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SALDO_PD.DataPropertyName = "SALDO_PD"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.SALDO_PD.DefaultCellStyle = DataGridViewCellStyle19
        Me.SALDO_PD.HeaderText = "Сальдо расчетов / Задолженность (Сумма по ПД)"
        Me.SALDO_PD.Name = "SALDO_PD"
        Me.SALDO_PD.ReadOnly = True
        Me.SALDO_PD.ToolTipText = "Для контрактов: Графа 5 + Графа 8 - Графа 6 - Графа 7" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для  договоров: Графа 5 - Граф" & _
    "а 6"
        Me.SALDO_PD.Visible = False
        Me.SALDO_PD.Width = 123
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle20
        Me.D_PRED.HeaderText = "Дата представления документов"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.Visible = False
        Me.D_PRED.Width = 98
        '
        'IN_PART_NAMEP
        '
        Me.IN_PART_NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.DefaultCellStyle = DataGridViewCellStyle21
        Me.IN_PART_NAMEP.HeaderText = "Наименование основного нерезидента"
        Me.IN_PART_NAMEP.Name = "IN_PART_NAMEP"
        Me.IN_PART_NAMEP.ReadOnly = True
        Me.IN_PART_NAMEP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IN_PART_NAMEP.Visible = False
        Me.IN_PART_NAMEP.Width = 195
        '
        'IN_PART_KODS
        '
        Me.IN_PART_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IN_PART_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IN_PART_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.DefaultCellStyle = DataGridViewCellStyle22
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
        Me.IN_PART_KODS_NAME.DataPropertyName = "KODS_NAME"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_KODS_NAME.DefaultCellStyle = DataGridViewCellStyle23
        Me.IN_PART_KODS_NAME.HeaderText = "Наименование страны основного нерезидента"
        Me.IN_PART_KODS_NAME.Name = "IN_PART_KODS_NAME"
        Me.IN_PART_KODS_NAME.ReadOnly = True
        Me.IN_PART_KODS_NAME.Visible = False
        Me.IN_PART_KODS_NAME.Width = 192
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle24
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
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle25
        Me.D_KONTR.HeaderText = "Дата контракта (договора)"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_KONTR.Width = 83
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle26
        Me.VALK.HeaderText = "Код валюты контракта (договора)"
        Me.VALK.Name = "VALK"
        Me.VALK.ReadOnly = True
        Me.VALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VALK.Width = 98
        '
        'SUMK
        '
        Me.SUMK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle27
        Me.SUMK.HeaderText = "Сумма контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUMK.Width = 120
        '
        'D_END
        '
        Me.D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_END.Width = 124
        '
        'R3_G7
        '
        Me.R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        Me.R3_G7.DefaultCellStyle = DataGridViewCellStyle29
        Me.R3_G7.HeaderText = "Зачисление на счета за рубежом"
        Me.R3_G7.Name = "R3_G7"
        Me.R3_G7.ReadOnly = True
        Me.R3_G7.Visible = False
        Me.R3_G7.Width = 116
        '
        'F2_R3_G8
        '
        Me.F2_R3_G8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R3_G8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle30
        Me.F2_R3_G8.HeaderText = "Погашение за счёт валютной выручки"
        Me.F2_R3_G8.Name = "F2_R3_G8"
        Me.F2_R3_G8.ReadOnly = True
        Me.F2_R3_G8.Visible = False
        Me.F2_R3_G8.Width = 117
        '
        'F2_R3_G10___F2_R3_1_G9
        '
        Me.F2_R3_G10___F2_R3_1_G9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R3_G10___F2_R3_1_G9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R3_G10___F2_R3_1_G9.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle31
        Me.F2_R3_G10___F2_R3_1_G9.HeaderText = "Код срока привлечения (предоставления)"
        Me.F2_R3_G10___F2_R3_1_G9.Name = "F2_R3_G10___F2_R3_1_G9"
        Me.F2_R3_G10___F2_R3_1_G9.ReadOnly = True
        Me.F2_R3_G10___F2_R3_1_G9.Visible = False
        Me.F2_R3_G10___F2_R3_1_G9.Width = 104
        '
        'VID_USLUG
        '
        Me.VID_USLUG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VID_USLUG.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VID_USLUG.DataPropertyName = "VID_USLUG"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.DefaultCellStyle = DataGridViewCellStyle32
        Me.VID_USLUG.HeaderText = "Код вида работ, услуг"
        Me.VID_USLUG.Name = "VID_USLUG"
        Me.VID_USLUG.ReadOnly = True
        Me.VID_USLUG.ToolTipText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
    "ости и операций неторгового характера"
        Me.VID_USLUG.Visible = False
        Me.VID_USLUG.Width = 80
        '
        'CHECK_321P
        '
        Me.CHECK_321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CHECK_321P.DataPropertyName = "CHECK_321P"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.NullValue = Nothing
        Me.CHECK_321P.DefaultCellStyle = DataGridViewCellStyle33
        Me.CHECK_321P.HeaderText = "Контракт (договор) находится под особым контролем"
        Me.CHECK_321P.Image = My.Resources.Resources.img_Check_16x16
        Me.CHECK_321P.MinimumWidth = 25
        Me.CHECK_321P.Name = "CHECK_321P"
        Me.CHECK_321P.ReadOnly = True
        Me.CHECK_321P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CHECK_321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.CHECK_321P.Width = 140
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия на обслуживание"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.Width = 89
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle35
        Me.D_CLOSE.HeaderText = "Дата снятия с учёта"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_CLOSE.Width = 89
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle36
        Me.O_CLOSE.HeaderText = "Основание снятия с учёта"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.O_CLOSE.Width = 89
        '
        'N_PS_MOD_LAST
        '
        Me.N_PS_MOD_LAST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_MOD_LAST.DataPropertyName = "N_PS_MOD_LAST"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle37
        Me.N_PS_MOD_LAST.HeaderText = "Порядковый номер изменений раздела I ВБК"
        Me.N_PS_MOD_LAST.Name = "N_PS_MOD_LAST"
        Me.N_PS_MOD_LAST.ReadOnly = True
        Me.N_PS_MOD_LAST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS_MOD_LAST.Width = 133
        '
        'D_PS_MOD_LAST
        '
        Me.D_PS_MOD_LAST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS_MOD_LAST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS_MOD_LAST.DataPropertyName = "D_PS_MOD_LAST"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.D_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle38
        Me.D_PS_MOD_LAST.HeaderText = "Дата внесения изменений в раздел I ВБК"
        Me.D_PS_MOD_LAST.Name = "D_PS_MOD_LAST"
        Me.D_PS_MOD_LAST.ReadOnly = True
        Me.D_PS_MOD_LAST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS_MOD_LAST.Width = 110
        '
        'N_PS_DR
        '
        Me.N_PS_DR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_DR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_DR.DataPropertyName = "N_PS_DR"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.DefaultCellStyle = DataGridViewCellStyle39
        Me.N_PS_DR.HeaderText = "Ранее присвоенный номер УК ( ПС )"
        Me.N_PS_DR.Name = "N_PS_DR"
        Me.N_PS_DR.ReadOnly = True
        Me.N_PS_DR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS_DR.Visible = False
        Me.N_PS_DR.Width = 145
        '
        'F1_VBK_R7_2_1_PRIZ
        '
        Me.F1_VBK_R7_2_1_PRIZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F1_VBK_R7_2_1_PRIZ.DataPropertyName = "F1_VBK_R7_2_1_PRIZ"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = Nothing
        Me.F1_VBK_R7_2_1_PRIZ.DefaultCellStyle = DataGridViewCellStyle40
        Me.F1_VBK_R7_2_1_PRIZ.HeaderText = "Содержит условия пункта 8.5 181-И"
        Me.F1_VBK_R7_2_1_PRIZ.Image = My.Resources.Resources.img_Check_16x16
        Me.F1_VBK_R7_2_1_PRIZ.MinimumWidth = 25
        Me.F1_VBK_R7_2_1_PRIZ.Name = "F1_VBK_R7_2_1_PRIZ"
        Me.F1_VBK_R7_2_1_PRIZ.ReadOnly = True
        Me.F1_VBK_R7_2_1_PRIZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F1_VBK_R7_2_1_PRIZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.F1_VBK_R7_2_1_PRIZ.Visible = False
        Me.F1_VBK_R7_2_1_PRIZ.Width = 115
        '
        'F1_7_2_KOD_DAYS
        '
        Me.F1_7_2_KOD_DAYS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F1_7_2_KOD_DAYS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F1_7_2_KOD_DAYS.DataPropertyName = "F1_7_2_KOD_DAYS"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.DefaultCellStyle = DataGridViewCellStyle41
        Me.F1_7_2_KOD_DAYS.HeaderText = "Код периодичности платежей"
        Me.F1_7_2_KOD_DAYS.Name = "F1_7_2_KOD_DAYS"
        Me.F1_7_2_KOD_DAYS.ReadOnly = True
        Me.F1_7_2_KOD_DAYS.Visible = False
        Me.F1_7_2_KOD_DAYS.Width = 99
        '
        'F2_R61_G1___F2_R8_1_G1
        '
        Me.F2_R61_G1___F2_R8_1_G1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G1___F2_R8_1_G1.DataPropertyName = "F2_R61_G1___F2_R8_1_G1"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.DefaultCellStyle = DataGridViewCellStyle42
        Me.F2_R61_G1___F2_R8_1_G1.HeaderText = "Фиксированный размер процентной ставки"
        Me.F2_R61_G1___F2_R8_1_G1.Name = "F2_R61_G1___F2_R8_1_G1"
        Me.F2_R61_G1___F2_R8_1_G1.ReadOnly = True
        Me.F2_R61_G1___F2_R8_1_G1.Visible = False
        Me.F2_R61_G1___F2_R8_1_G1.Width = 135
        '
        'F2_R61_G2___F2_R8_1_G2
        '
        Me.F2_R61_G2___F2_R8_1_G2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R61_G2___F2_R8_1_G2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G2___F2_R8_1_G2.DataPropertyName = "F2_R61_G2___F2_R8_1_G2"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.DefaultCellStyle = DataGridViewCellStyle43
        Me.F2_R61_G2___F2_R8_1_G2.HeaderText = "Код ставки ЛИБОР"
        Me.F2_R61_G2___F2_R8_1_G2.Name = "F2_R61_G2___F2_R8_1_G2"
        Me.F2_R61_G2___F2_R8_1_G2.ReadOnly = True
        Me.F2_R61_G2___F2_R8_1_G2.Visible = False
        Me.F2_R61_G2___F2_R8_1_G2.Width = 97
        '
        'F2_R61_G3___F2_R8_1_G3
        '
        Me.F2_R61_G3___F2_R8_1_G3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G3___F2_R8_1_G3.DataPropertyName = "F2_R61_G3___F2_R8_1_G3"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.DefaultCellStyle = DataGridViewCellStyle44
        Me.F2_R61_G3___F2_R8_1_G3.HeaderText = "Другие методы определения процентной ставки"
        Me.F2_R61_G3___F2_R8_1_G3.Name = "F2_R61_G3___F2_R8_1_G3"
        Me.F2_R61_G3___F2_R8_1_G3.ReadOnly = True
        Me.F2_R61_G3___F2_R8_1_G3.Visible = False
        Me.F2_R61_G3___F2_R8_1_G3.Width = 188
        '
        'F2_R61_G4___F2_R8_1_G4
        '
        Me.F2_R61_G4___F2_R8_1_G4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G4___F2_R8_1_G4.DataPropertyName = "F2_R61_G4___F2_R8_1_G4"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.DefaultCellStyle = DataGridViewCellStyle45
        Me.F2_R61_G4___F2_R8_1_G4.HeaderText = "Размер процентной надбавки"
        Me.F2_R61_G4___F2_R8_1_G4.Name = "F2_R61_G4___F2_R8_1_G4"
        Me.F2_R61_G4___F2_R8_1_G4.ReadOnly = True
        Me.F2_R61_G4___F2_R8_1_G4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F2_R61_G4___F2_R8_1_G4.Visible = False
        Me.F2_R61_G4___F2_R8_1_G4.Width = 98
        '
        'F2_R62_G1___F2_R8_3_G1
        '
        Me.F2_R62_G1___F2_R8_3_G1.AllowUserToSee = False
        Me.F2_R62_G1___F2_R8_3_G1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R62_G1___F2_R8_3_G1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R62_G1___F2_R8_3_G1.DataPropertyName = "F2_R62_G1___F2_R8_3_G1"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.DefaultCellStyle = DataGridViewCellStyle46
        Me.F2_R62_G1___F2_R8_3_G1.HeaderText = "Код валюты задолженности по основному долгу"
        Me.F2_R62_G1___F2_R8_3_G1.Name = "F2_R62_G1___F2_R8_3_G1"
        Me.F2_R62_G1___F2_R8_3_G1.ReadOnly = True
        Me.F2_R62_G1___F2_R8_3_G1.Visible = False
        Me.F2_R62_G1___F2_R8_3_G1.Width = 132
        '
        'F2_R62_G2___F2_R8_3_G2
        '
        Me.F2_R62_G2___F2_R8_3_G2.AllowUserToSee = False
        Me.F2_R62_G2___F2_R8_3_G2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R62_G2___F2_R8_3_G2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R62_G2___F2_R8_3_G2.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.F2_R62_G2___F2_R8_3_G2.DataPropertyName = "F2_R62_G2___F2_R8_3_G2"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.F2_R62_G2___F2_R8_3_G2.DefaultCellStyle = DataGridViewCellStyle47
        Me.F2_R62_G2___F2_R8_3_G2.HeaderText = "Сумма задолженности по основному долгу"
        Me.F2_R62_G2___F2_R8_3_G2.Name = "F2_R62_G2___F2_R8_3_G2"
        Me.F2_R62_G2___F2_R8_3_G2.ReadOnly = True
        Me.F2_R62_G2___F2_R8_3_G2.Visible = False
        Me.F2_R62_G2___F2_R8_3_G2.Width = 132
        '
        'F2_R66_INVEST___F2_R9_3_INVEST
        '
        Me.F2_R66_INVEST___F2_R9_3_INVEST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DataPropertyName = "F2_R66_INVEST___F2_R9_3_INVEST"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.NullValue = Nothing
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DefaultCellStyle = DataGridViewCellStyle48
        Me.F2_R66_INVEST___F2_R9_3_INVEST.HeaderText = "Отметка о наличии отношений прямого инвестирования"
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Image = My.Resources.Resources.img_Check_16x16
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Name = "F2_R66_INVEST___F2_R9_3_INVEST"
        Me.F2_R66_INVEST___F2_R9_3_INVEST.ReadOnly = True
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F2_R66_INVEST___F2_R9_3_INVEST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Visible = False
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Width = 144
        '
        'F2_R67_SUM___F2_R9_4_SUM
        '
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Money
        Me.F2_R67_SUM___F2_R9_4_SUM.DataPropertyName = "F2_R67_SUM___F2_R9_4_SUM"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N2"
        Me.F2_R67_SUM___F2_R9_4_SUM.DefaultCellStyle = DataGridViewCellStyle49
        Me.F2_R67_SUM___F2_R9_4_SUM.HeaderText = "Сумма залогового или другого обеспечения"
        Me.F2_R67_SUM___F2_R9_4_SUM.Name = "F2_R67_SUM___F2_R9_4_SUM"
        Me.F2_R67_SUM___F2_R9_4_SUM.ReadOnly = True
        Me.F2_R67_SUM___F2_R9_4_SUM.Visible = False
        Me.F2_R67_SUM___F2_R9_4_SUM.Width = 132
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle50
        Me.PRIM.HeaderText = "Особые отметки банка"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 182
        '
        'PR_SALDO
        '
        Me.PR_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_SALDO.DataPropertyName = "PR_SALDO"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.NullValue = Nothing
        Me.PR_SALDO.DefaultCellStyle = DataGridViewCellStyle51
        Me.PR_SALDO.HeaderText = "Учитывать в расчётах все ДТ из подраздела III.II ВБК"
        Me.PR_SALDO.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_SALDO.Name = "PR_SALDO"
        Me.PR_SALDO.ReadOnly = True
        Me.PR_SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_SALDO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_SALDO.Visible = False
        Me.PR_SALDO.Width = 134
        '
        'DKOR
        '
        Me.DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle52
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
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle53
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
        Me.D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.Format = "dd.MM.yyyy"
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle54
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
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle55
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор УК (ВБК)"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 260
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle56
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'PRIZ_NOT_USE
        '
        Me.PRIZ_NOT_USE.AllowUserToSee = False
        Me.PRIZ_NOT_USE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_NOT_USE.DataPropertyName = "PRIZ_NOT_USE"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.DefaultCellStyle = DataGridViewCellStyle57
        Me.PRIZ_NOT_USE.HeaderText = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.Name = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.ReadOnly = True
        Me.PRIZ_NOT_USE.Visible = False
        '
        'FrmMDI_UK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 512)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.GridUK)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_UK
        Me.Name = "FrmMDI_UK"
        Me.Text = "Учтённые контракты (договоры) и Паспорта сделок"
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.DocumentsContextMenuAdd.ResumeLayout(False)
        Me.DocumentsContextMenuFilter.ResumeLayout(False)
        Me.DocumentsContextMenuFilterTest.ResumeLayout(False)
        Me.DocumentsContextMenuFilterTest.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
