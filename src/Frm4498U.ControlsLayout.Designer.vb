Partial Class Frm4498U
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnClearFilter As System.Windows.Forms.Button
    Friend WithEvents BtnRunFilter As System.Windows.Forms.Button
    Friend WithEvents TTip As System.Windows.Forms.ToolTip
	Friend WithEvents btnRefresh As System.Windows.Forms.Button
	Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents BtnAdd As System.Windows.Forms.Button
    Private WithEvents btnEdit As System.Windows.Forms.Button
    Private WithEvents btnDel As System.Windows.Forms.Button
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents menuMassMoveToNextMonth As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuMassCopyToNextMonth As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents menuCopyValue As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents menuMoveToNextMonth As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuCopyToNextMonth As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuSeparator173FZ As System.Windows.Forms.ToolStripSeparator
    Private WithEvents menuChangeType As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents menuDelFromVBK As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnVBK_IV_Details As Button
    Private WithEvents btnExportToExcel As Button
    Private WithEvents menuIncludeInES As ToolStripMenuItem
    Private WithEvents menuLock As ToolStripMenuItem
    Private WithEvents cmbYear As ComboBox
    Private WithEvents cmbMonth As ComboBox
    Private WithEvents cmbDecade As ComboBox
    Private WithEvents GridVIOL As BCCAS.Data.GridView
    Private WithEvents TabFilter As TabControl
    Private WithEvents TabOsnov As TabPage
    Private WithEvents cmbStatus As ComboBox
    Private WithEvents Label3 As Label
    Private WithEvents Label6 As Label
    Private WithEvents Label2 As Label
    Private WithEvents cmbResidents As ComboBox
    Private WithEvents cmbVIOLATIONS As ComboBox
    Private WithEvents btnFindResident As Button
    Private WithEvents TabDATE As TabPage
    Private WithEvents btnMonth_DATE_CRT_VIOLATION_PO As Button
    Private WithEvents btnMonth_DATE_DEF_VIOLATION_PO As Button
    Private WithEvents btnMonth_DATE_VIOLATION_PO As Button
    Private WithEvents btnMonth_DATE_CRT_VIOLATION_C As Button
    Private WithEvents btnMonth_DATE_DEF_VIOLATION_C As Button
    Private WithEvents btnMonth_DATE_VIOLATION_C As Button
    Private WithEvents tbDATE_CRT_VIOLATION_PO As TextBox
    Private WithEvents tbDATE_DEF_VIOLATION_PO As TextBox
    Private WithEvents Label13 As Label
    Private WithEvents Label12 As Label
    Private WithEvents tbDATE_CRT_VIOLATION_C As TextBox
    Private WithEvents tbDATE_DEF_VIOLATION_C As TextBox
    Private WithEvents Label11 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label4 As Label
    Private WithEvents tbDATE_VIOLATION_PO As TextBox
    Private WithEvents Label10 As Label
    Private WithEvents tbDATE_VIOLATION_C As TextBox
    Private WithEvents Label9 As Label
    Private WithEvents Label8 As Label
    Private WithEvents TabDop As TabPage
    Private WithEvents cmbPR_TO_REP As ComboBox
    Private WithEvents cmbLockUnlock As ComboBox
    Private WithEvents Label14 As Label
    Private WithEvents cmbSERVICE_OFFICE As ComboBox
    Private WithEvents Label15 As Label
    Private WithEvents Label1 As Label
    Private WithEvents TabNotVisible As TabPage
    Private WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents VIOLATION_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents VIOLATION_NPP As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents VIOLATION_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PR_IN As BCCAS.Data.GridViewImageColumn
    Private WithEvents PR_CLOSE As BCCAS.Data.GridViewImageColumn
    Private WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents DATE_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents DATE_DEF_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents KOD_VAL As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SUM_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents N_ACCEPT_AKT As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents D_ACCEPT_AKT As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents N_PUNKT As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents NPA As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PR_USER_ADD As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents D_PS As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents D_CLOSE As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_NUMBER As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_NPP As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_D_DOC As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_N_DOC As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_D_FILL As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_D_PRED As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_D_CHECK As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_COUNT_DIFF As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents NPP As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents D_REFER As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents N_REFER As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents OPL_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents UID_NAME As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents NSET As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents DATE_CRT_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PRIM As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents N_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents D_KONTR As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PS_IV_I_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PS_IV_II_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents MOD_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents VO_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PD_ID As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SPR_D_PRED_STAT As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents SERVICE_OFFICE As BCCAS.Data.GridViewTextBoxColumn
    Private WithEvents PR_USER_ADD_INT As BCCAS.Data.GridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim menuSeparator1 As System.Windows.Forms.ToolStripSeparator
        Dim menuSeparator2 As System.Windows.Forms.ToolStripSeparator
        Dim menuMassSeparator1 As System.Windows.Forms.ToolStripSeparator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm4498U))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabFilter = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOsnov = New System.Windows.Forms.TabPage()
        Me.cmbStatus = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.cmbVIOLATIONS = New System.Windows.Forms.ComboBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.TabDATE = New System.Windows.Forms.TabPage()
        Me.btnMonth_DATE_CRT_VIOLATION_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_DEF_VIOLATION_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_VIOLATION_PO = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_CRT_VIOLATION_C = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_DEF_VIOLATION_C = New System.Windows.Forms.Button()
        Me.btnMonth_DATE_VIOLATION_C = New System.Windows.Forms.Button()
        Me.tbDATE_CRT_VIOLATION_PO = New System.Windows.Forms.TextBox()
        Me.tbDATE_DEF_VIOLATION_PO = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbDATE_CRT_VIOLATION_C = New System.Windows.Forms.TextBox()
        Me.tbDATE_DEF_VIOLATION_C = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbDATE_VIOLATION_PO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbDATE_VIOLATION_C = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabDop = New System.Windows.Forms.TabPage()
        Me.cmbSERVICE_OFFICE = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbPR_TO_REP = New System.Windows.Forms.ComboBox()
        Me.cmbLockUnlock = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BtnClearFilter = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.BtnRunFilter = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.TTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnDel = New System.Windows.Forms.Button()
        Me.btnVBK_IV_Details = New System.Windows.Forms.Button()
        Me.btnExportToExcel = New System.Windows.Forms.Button()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmbDecade = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GridVIOL = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VIOLATION_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_IN = New BCCAS.Data.GridViewImageColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_DEF_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_ACCEPT_AKT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_ACCEPT_AKT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PUNKT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPA = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_USER_ADD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_NUMBER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_D_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_N_DOC = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_D_FILL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_D_CHECK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_COUNT_DIFF = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_REFER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPL_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UID_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NSET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DATE_CRT_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_IV_I_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_IV_II_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.MOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VO_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_D_PRED_STAT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SERVICE_OFFICE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_USER_ADD_INT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DocumentsContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuIncludeInES = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMass = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuMassIncludeInES = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassExcludeFromES = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassUnlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuMassMoveToNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuMassCopyToNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuCopyValue = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.menuMoveToNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuCopyToNextMonth = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuSeparator173FZ = New System.Windows.Forms.ToolStripSeparator()
        Me.menuChangeType = New System.Windows.Forms.ToolStripMenuItem()
        Me.menuDelFromVBK = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnMakeVBK = New System.Windows.Forms.Button()
        Me.btnMakeESPD = New System.Windows.Forms.Button()
        menuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        menuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        menuMassSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox1.SuspendLayout()
        Me.TabFilter.SuspendLayout()
        Me.TabOsnov.SuspendLayout()
        Me.TabDATE.SuspendLayout()
        Me.TabDop.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridVIOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentsContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuSeparator1
        '
        menuSeparator1.Name = "menuSeparator1"
        menuSeparator1.Size = New System.Drawing.Size(319, 6)
        '
        'menuSeparator2
        '
        menuSeparator2.Name = "menuSeparator2"
        menuSeparator2.Size = New System.Drawing.Size(319, 6)
        '
        'menuMassSeparator1
        '
        menuMassSeparator1.Name = "menuMassSeparator1"
        menuMassSeparator1.Size = New System.Drawing.Size(285, 6)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TabFilter)
        Me.GroupBox1.Controls.Add(Me.BtnClearFilter)
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 55)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(771, 161)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора информации для формирования cписка нарушений"
        '
        'TabFilter
        '
        Me.TabFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabFilter.Controls.Add(Me.TabNotVisible)
        Me.TabFilter.Controls.Add(Me.TabOsnov)
        Me.TabFilter.Controls.Add(Me.TabDATE)
        Me.TabFilter.Controls.Add(Me.TabDop)
        Me.TabFilter.HotTrack = True
        Me.TabFilter.Location = New System.Drawing.Point(8, 15)
        Me.TabFilter.Name = "TabFilter"
        Me.TabFilter.SelectedIndex = 0
        Me.TabFilter.Size = New System.Drawing.Size(757, 115)
        Me.TabFilter.TabIndex = 25
        '
        'TabNotVisible
        '
        Me.TabNotVisible.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(749, 89)
        Me.TabNotVisible.TabIndex = 2
        '
        'TabOsnov
        '
        Me.TabOsnov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOsnov.Controls.Add(Me.cmbStatus)
        Me.TabOsnov.Controls.Add(Me.Label3)
        Me.TabOsnov.Controls.Add(Me.Label6)
        Me.TabOsnov.Controls.Add(Me.Label2)
        Me.TabOsnov.Controls.Add(Me.cmbResidents)
        Me.TabOsnov.Controls.Add(Me.cmbVIOLATIONS)
        Me.TabOsnov.Controls.Add(Me.btnFindResident)
        Me.TabOsnov.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.TabOsnov.Location = New System.Drawing.Point(4, 22)
        Me.TabOsnov.Name = "TabOsnov"
        Me.TabOsnov.Size = New System.Drawing.Size(749, 89)
        Me.TabOsnov.TabIndex = 0
        Me.TabOsnov.Text = "Основные реквизиты"
        '
        'cmbStatus
        '
        Me.cmbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStatus.Location = New System.Drawing.Point(143, 55)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(596, 21)
        Me.cmbStatus.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 20)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Статус информации"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(129, 20)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(129, 20)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Нарушение"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(143, 5)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(564, 21)
        Me.cmbResidents.TabIndex = 4
        '
        'cmbVIOLATIONS
        '
        Me.cmbVIOLATIONS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVIOLATIONS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVIOLATIONS.Location = New System.Drawing.Point(143, 30)
        Me.cmbVIOLATIONS.Name = "cmbVIOLATIONS"
        Me.cmbVIOLATIONS.Size = New System.Drawing.Size(596, 21)
        Me.cmbVIOLATIONS.TabIndex = 5
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(714, 4)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 5
        Me.btnFindResident.TabStop = False
        '
        'TabDATE
        '
        Me.TabDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDATE.Controls.Add(Me.btnMonth_DATE_CRT_VIOLATION_PO)
        Me.TabDATE.Controls.Add(Me.btnMonth_DATE_DEF_VIOLATION_PO)
        Me.TabDATE.Controls.Add(Me.btnMonth_DATE_VIOLATION_PO)
        Me.TabDATE.Controls.Add(Me.btnMonth_DATE_CRT_VIOLATION_C)
        Me.TabDATE.Controls.Add(Me.btnMonth_DATE_DEF_VIOLATION_C)
        Me.TabDATE.Controls.Add(Me.btnMonth_DATE_VIOLATION_C)
        Me.TabDATE.Controls.Add(Me.tbDATE_CRT_VIOLATION_PO)
        Me.TabDATE.Controls.Add(Me.tbDATE_DEF_VIOLATION_PO)
        Me.TabDATE.Controls.Add(Me.Label13)
        Me.TabDATE.Controls.Add(Me.Label12)
        Me.TabDATE.Controls.Add(Me.tbDATE_CRT_VIOLATION_C)
        Me.TabDATE.Controls.Add(Me.tbDATE_DEF_VIOLATION_C)
        Me.TabDATE.Controls.Add(Me.Label11)
        Me.TabDATE.Controls.Add(Me.Label7)
        Me.TabDATE.Controls.Add(Me.Label5)
        Me.TabDATE.Controls.Add(Me.Label4)
        Me.TabDATE.Controls.Add(Me.tbDATE_VIOLATION_PO)
        Me.TabDATE.Controls.Add(Me.Label10)
        Me.TabDATE.Controls.Add(Me.tbDATE_VIOLATION_C)
        Me.TabDATE.Controls.Add(Me.Label9)
        Me.TabDATE.Controls.Add(Me.Label8)
        Me.TabDATE.Location = New System.Drawing.Point(4, 22)
        Me.TabDATE.Name = "TabDATE"
        Me.TabDATE.Size = New System.Drawing.Size(749, 89)
        Me.TabDATE.TabIndex = 1
        Me.TabDATE.Text = "Даты"
        '
        'btnMonth_DATE_CRT_VIOLATION_PO
        '
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Location = New System.Drawing.Point(513, 54)
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Name = "btnMonth_DATE_CRT_VIOLATION_PO"
        Me.btnMonth_DATE_CRT_VIOLATION_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_CRT_VIOLATION_PO.TabIndex = 51
        Me.btnMonth_DATE_CRT_VIOLATION_PO.TabStop = False
        '
        'btnMonth_DATE_DEF_VIOLATION_PO
        '
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Location = New System.Drawing.Point(513, 29)
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Name = "btnMonth_DATE_DEF_VIOLATION_PO"
        Me.btnMonth_DATE_DEF_VIOLATION_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_DEF_VIOLATION_PO.TabIndex = 50
        Me.btnMonth_DATE_DEF_VIOLATION_PO.TabStop = False
        '
        'btnMonth_DATE_VIOLATION_PO
        '
        Me.btnMonth_DATE_VIOLATION_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_VIOLATION_PO.Location = New System.Drawing.Point(513, 4)
        Me.btnMonth_DATE_VIOLATION_PO.Name = "btnMonth_DATE_VIOLATION_PO"
        Me.btnMonth_DATE_VIOLATION_PO.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_VIOLATION_PO.TabIndex = 49
        Me.btnMonth_DATE_VIOLATION_PO.TabStop = False
        '
        'btnMonth_DATE_CRT_VIOLATION_C
        '
        Me.btnMonth_DATE_CRT_VIOLATION_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_CRT_VIOLATION_C.Location = New System.Drawing.Point(335, 54)
        Me.btnMonth_DATE_CRT_VIOLATION_C.Name = "btnMonth_DATE_CRT_VIOLATION_C"
        Me.btnMonth_DATE_CRT_VIOLATION_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_CRT_VIOLATION_C.TabIndex = 48
        Me.btnMonth_DATE_CRT_VIOLATION_C.TabStop = False
        '
        'btnMonth_DATE_DEF_VIOLATION_C
        '
        Me.btnMonth_DATE_DEF_VIOLATION_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_DEF_VIOLATION_C.Location = New System.Drawing.Point(335, 29)
        Me.btnMonth_DATE_DEF_VIOLATION_C.Name = "btnMonth_DATE_DEF_VIOLATION_C"
        Me.btnMonth_DATE_DEF_VIOLATION_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_DEF_VIOLATION_C.TabIndex = 47
        Me.btnMonth_DATE_DEF_VIOLATION_C.TabStop = False
        '
        'btnMonth_DATE_VIOLATION_C
        '
        Me.btnMonth_DATE_VIOLATION_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_VIOLATION_C.Location = New System.Drawing.Point(335, 4)
        Me.btnMonth_DATE_VIOLATION_C.Name = "btnMonth_DATE_VIOLATION_C"
        Me.btnMonth_DATE_VIOLATION_C.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_VIOLATION_C.TabIndex = 46
        Me.btnMonth_DATE_VIOLATION_C.TabStop = False
        '
        'tbDATE_CRT_VIOLATION_PO
        '
        Me.tbDATE_CRT_VIOLATION_PO.Location = New System.Drawing.Point(393, 55)
        Me.tbDATE_CRT_VIOLATION_PO.MaxLength = 10
        Me.tbDATE_CRT_VIOLATION_PO.Name = "tbDATE_CRT_VIOLATION_PO"
        Me.tbDATE_CRT_VIOLATION_PO.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_CRT_VIOLATION_PO.TabIndex = 9
        '
        'tbDATE_DEF_VIOLATION_PO
        '
        Me.tbDATE_DEF_VIOLATION_PO.Location = New System.Drawing.Point(393, 30)
        Me.tbDATE_DEF_VIOLATION_PO.MaxLength = 10
        Me.tbDATE_DEF_VIOLATION_PO.Name = "tbDATE_DEF_VIOLATION_PO"
        Me.tbDATE_DEF_VIOLATION_PO.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_DEF_VIOLATION_PO.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(369, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "по"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(369, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "по"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_CRT_VIOLATION_C
        '
        Me.tbDATE_CRT_VIOLATION_C.Location = New System.Drawing.Point(215, 55)
        Me.tbDATE_CRT_VIOLATION_C.MaxLength = 10
        Me.tbDATE_CRT_VIOLATION_C.Name = "tbDATE_CRT_VIOLATION_C"
        Me.tbDATE_CRT_VIOLATION_C.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_CRT_VIOLATION_C.TabIndex = 8
        '
        'tbDATE_DEF_VIOLATION_C
        '
        Me.tbDATE_DEF_VIOLATION_C.Location = New System.Drawing.Point(215, 30)
        Me.tbDATE_DEF_VIOLATION_C.MaxLength = 10
        Me.tbDATE_DEF_VIOLATION_C.Name = "tbDATE_DEF_VIOLATION_C"
        Me.tbDATE_DEF_VIOLATION_C.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_DEF_VIOLATION_C.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(199, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 20)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "с"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(199, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 20)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "с"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(185, 20)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Дата ввода нарушения"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 20)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Дата выявления нарушения"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_VIOLATION_PO
        '
        Me.tbDATE_VIOLATION_PO.Location = New System.Drawing.Point(393, 5)
        Me.tbDATE_VIOLATION_PO.MaxLength = 10
        Me.tbDATE_VIOLATION_PO.Name = "tbDATE_VIOLATION_PO"
        Me.tbDATE_VIOLATION_PO.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_VIOLATION_PO.TabIndex = 5
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(369, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 16)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "по"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_VIOLATION_C
        '
        Me.tbDATE_VIOLATION_C.Location = New System.Drawing.Point(215, 5)
        Me.tbDATE_VIOLATION_C.MaxLength = 10
        Me.tbDATE_VIOLATION_C.Name = "tbDATE_VIOLATION_C"
        Me.tbDATE_VIOLATION_C.Size = New System.Drawing.Size(115, 20)
        Me.tbDATE_VIOLATION_C.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(199, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(16, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "с"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 20)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Дата нарушения"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabDop
        '
        Me.TabDop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDop.Controls.Add(Me.cmbSERVICE_OFFICE)
        Me.TabDop.Controls.Add(Me.Label1)
        Me.TabDop.Controls.Add(Me.Label15)
        Me.TabDop.Controls.Add(Me.cmbPR_TO_REP)
        Me.TabDop.Controls.Add(Me.cmbLockUnlock)
        Me.TabDop.Controls.Add(Me.Label14)
        Me.TabDop.Location = New System.Drawing.Point(4, 22)
        Me.TabDop.Name = "TabDop"
        Me.TabDop.Size = New System.Drawing.Size(749, 89)
        Me.TabDop.TabIndex = 3
        Me.TabDop.Text = "Дополнительные реквизиты"
        '
        'cmbSERVICE_OFFICE
        '
        Me.cmbSERVICE_OFFICE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSERVICE_OFFICE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSERVICE_OFFICE.Location = New System.Drawing.Point(222, 55)
        Me.cmbSERVICE_OFFICE.Name = "cmbSERVICE_OFFICE"
        Me.cmbSERVICE_OFFICE.Size = New System.Drawing.Size(522, 21)
        Me.cmbSERVICE_OFFICE.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(208, 21)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Обслуживающий офис Банка"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(208, 21)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Включение в ЭС"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_TO_REP
        '
        Me.cmbPR_TO_REP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_TO_REP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_TO_REP.Location = New System.Drawing.Point(222, 5)
        Me.cmbPR_TO_REP.Name = "cmbPR_TO_REP"
        Me.cmbPR_TO_REP.Size = New System.Drawing.Size(522, 21)
        Me.cmbPR_TO_REP.TabIndex = 5
        '
        'cmbLockUnlock
        '
        Me.cmbLockUnlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbLockUnlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLockUnlock.Location = New System.Drawing.Point(222, 30)
        Me.cmbLockUnlock.Name = "cmbLockUnlock"
        Me.cmbLockUnlock.Size = New System.Drawing.Size(522, 21)
        Me.cmbLockUnlock.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(208, 21)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Состояние записи о нарушении"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClearFilter
        '
        Me.BtnClearFilter.BackColor = System.Drawing.Color.Transparent
        Me.BtnClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnClearFilter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClearFilter.Location = New System.Drawing.Point(7, 132)
        Me.BtnClearFilter.Name = "BtnClearFilter"
        Me.BtnClearFilter.Size = New System.Drawing.Size(216, 23)
        Me.BtnClearFilter.TabIndex = 24
        Me.BtnClearFilter.Text = "Очистить условия отбора"
        Me.BtnClearFilter.UseVisualStyleBackColor = False
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Location = New System.Drawing.Point(548, 132)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(216, 23)
        Me.btnRefresh.TabIndex = 25
        Me.btnRefresh.Text = "Применить условия отбора"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'BtnRunFilter
        '
        Me.BtnRunFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnRunFilter.BackColor = System.Drawing.Color.Transparent
        Me.BtnRunFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnRunFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRunFilter.Image = My.Resources.Resources.img_Calc_16x16
        Me.BtnRunFilter.Location = New System.Drawing.Point(733, 16)
        Me.BtnRunFilter.Name = "BtnRunFilter"
        Me.BtnRunFilter.Size = New System.Drawing.Size(32, 23)
        Me.BtnRunFilter.TabIndex = 23
        Me.TTip.SetToolTip(Me.BtnRunFilter, "Добавить нарушения на основе автоматических рекомендаций")
        Me.BtnRunFilter.UseVisualStyleBackColor = False
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.BackColor = System.Drawing.Color.Transparent
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(676, 602)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(104, 25)
        Me.BtnExit.TabIndex = 28
        Me.BtnExit.Text = "Закрыть"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.BackColor = System.Drawing.Color.Transparent
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.BtnAdd.Location = New System.Drawing.Point(733, 136)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(32, 23)
        Me.BtnAdd.TabIndex = 12
        Me.TTip.SetToolTip(Me.BtnAdd, "Добавить")
        Me.BtnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(733, 165)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 13
        Me.TTip.SetToolTip(Me.btnEdit, "Изменить")
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.BackColor = System.Drawing.Color.Transparent
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDel.ForeColor = System.Drawing.Color.Black
        Me.btnDel.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel.Location = New System.Drawing.Point(733, 194)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(32, 23)
        Me.btnDel.TabIndex = 14
        Me.TTip.SetToolTip(Me.btnDel, "Удалить")
        Me.btnDel.UseVisualStyleBackColor = False
        '
        'btnVBK_IV_Details
        '
        Me.btnVBK_IV_Details.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVBK_IV_Details.BackColor = System.Drawing.Color.Transparent
        Me.btnVBK_IV_Details.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnVBK_IV_Details.Enabled = False
        Me.btnVBK_IV_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVBK_IV_Details.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnVBK_IV_Details.Image = My.Resources.Resources.img_173fzDetails_24x21
        Me.btnVBK_IV_Details.Location = New System.Drawing.Point(733, 76)
        Me.btnVBK_IV_Details.Name = "btnVBK_IV_Details"
        Me.btnVBK_IV_Details.Size = New System.Drawing.Size(32, 23)
        Me.btnVBK_IV_Details.TabIndex = 32
        Me.TTip.SetToolTip(Me.btnVBK_IV_Details, "Подробности нарушения требований 173-ФЗ статьи 19 часть 1 или статьи 24 часть 4")
        Me.btnVBK_IV_Details.UseVisualStyleBackColor = False
        '
        'btnExportToExcel
        '
        Me.btnExportToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportToExcel.BackColor = System.Drawing.Color.Transparent
        Me.btnExportToExcel.BackgroundImage = My.Resources.Resources.img_FileXLS_16x16
        Me.btnExportToExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnExportToExcel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExportToExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExportToExcel.Location = New System.Drawing.Point(733, 46)
        Me.btnExportToExcel.Name = "btnExportToExcel"
        Me.btnExportToExcel.Size = New System.Drawing.Size(32, 23)
        Me.btnExportToExcel.TabIndex = 33
        Me.TTip.SetToolTip(Me.btnExportToExcel, "Экспорт данных в Excel")
        Me.btnExportToExcel.UseVisualStyleBackColor = False
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRun.BackColor = System.Drawing.Color.Transparent
        Me.btnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnRun.Location = New System.Drawing.Point(496, 571)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(239, 25)
        Me.btnRun.TabIndex = 26
        Me.btnRun.Text = "Сформировать ЭС и архивный файл"
        Me.btnRun.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.cmbDecade)
        Me.GroupBox4.Controls.Add(Me.cmbYear)
        Me.GroupBox4.Controls.Add(Me.cmbMonth)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(771, 48)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Отчётный период - год, месяц и декада"
        '
        'cmbDecade
        '
        Me.cmbDecade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDecade.Location = New System.Drawing.Point(304, 19)
        Me.cmbDecade.Name = "cmbDecade"
        Me.cmbDecade.Size = New System.Drawing.Size(263, 21)
        Me.cmbDecade.TabIndex = 3
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(10, 19)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(102, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(119, 19)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(180, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 635)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(791, 24)
        Me.StatusBar1.TabIndex = 29
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 774
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnExportToExcel)
        Me.GroupBox3.Controls.Add(Me.GridVIOL)
        Me.GroupBox3.Controls.Add(Me.BtnRunFilter)
        Me.GroupBox3.Controls.Add(Me.BtnAdd)
        Me.GroupBox3.Controls.Add(Me.btnVBK_IV_Details)
        Me.GroupBox3.Controls.Add(Me.btnEdit)
        Me.GroupBox3.Controls.Add(Me.btnDel)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 222)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(771, 343)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Список нарушений (введенные пользователями и рекомендованные автоматически)"
        '
        'GridVIOL
        '
        Me.GridVIOL.AllowUserToAddRows = False
        Me.GridVIOL.AllowUserToChooseRows = True
        Me.GridVIOL.AllowUserToDeleteRows = False
        Me.GridVIOL.AllowUserToOrderColumns = True
        Me.GridVIOL.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridVIOL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridVIOL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridVIOL.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridVIOL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridVIOL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridVIOL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.VIOLATION_ID, Me.VIOLATION_NPP, Me.VIOLATION_TYPE, Me.PR_IN, Me.PR_CLOSE, Me.NAMER, Me.DATE_VIOLATION, Me.DATE_DEF_VIOLATION, Me.KOD_VAL, Me.SUM_VIOLATION, Me.N_ACCEPT_AKT, Me.D_ACCEPT_AKT, Me.N_PUNKT, Me.NPA, Me.PR_USER_ADD, Me.N_PS, Me.D_PS, Me.D_CLOSE, Me.SPR_TYPE, Me.SPR_NUMBER, Me.SPR_NPP, Me.SPR_D_DOC, Me.SPR_N_DOC, Me.SPR_D_FILL, Me.SPR_D_PRED, Me.SPR_D_CHECK, Me.SPR_COUNT_DIFF, Me.NPP, Me.D_REFER, Me.N_REFER, Me.OPL_ID, Me.UID_NAME, Me.NSET, Me.DATE_CRT_VIOLATION, Me.PRIM, Me.SPR_PS_ID, Me.N_KONTR, Me.D_KONTR, Me.PS_IV_I_ID, Me.PS_IV_II_ID, Me.MOD_ID, Me.VO_ID, Me.PD_ID, Me.SPR_D_PRED_STAT, Me.SERVICE_OFFICE, Me.PR_USER_ADD_INT})
        Me.GridVIOL.ContextMenuOnRows = Me.DocumentsContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridVIOL.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridVIOL.Legend = Nothing
        Me.GridVIOL.Location = New System.Drawing.Point(3, 16)
        Me.GridVIOL.Name = "GridVIOL"
        Me.GridVIOL.ReadOnly = True
        Me.GridVIOL.RowHeadersVisible = False
        Me.GridVIOL.RowHeadersWidth = 45
        Me.GridVIOL.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridVIOL.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridVIOL.RowTemplate.Height = 19
        Me.GridVIOL.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridVIOL.Size = New System.Drawing.Size(724, 321)
        Me.GridVIOL.TabIndex = 1
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 5
        '
        'VIOLATION_ID
        '
        Me.VIOLATION_ID.AllowUserToSee = False
        Me.VIOLATION_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_ID.ContentSpaceChar = ChrW(0)
        Me.VIOLATION_ID.DataPropertyName = "VIOLATION_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.VIOLATION_ID.HeaderText = "VIOLATION_ID"
        Me.VIOLATION_ID.IsPrimaryKey = True
        Me.VIOLATION_ID.Name = "VIOLATION_ID"
        Me.VIOLATION_ID.ReadOnly = True
        Me.VIOLATION_ID.Visible = False
        Me.VIOLATION_ID.Width = 5
        '
        'VIOLATION_NPP
        '
        Me.VIOLATION_NPP.AllowUserToSee = False
        Me.VIOLATION_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_NPP.ContentSpaceChar = ChrW(0)
        Me.VIOLATION_NPP.DataPropertyName = "VIOLATION_NPP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_NPP.DefaultCellStyle = DataGridViewCellStyle7
        Me.VIOLATION_NPP.HeaderText = "VIOLATION_NPP"
        Me.VIOLATION_NPP.IsPrimaryKey = True
        Me.VIOLATION_NPP.Name = "VIOLATION_NPP"
        Me.VIOLATION_NPP.ReadOnly = True
        Me.VIOLATION_NPP.Visible = False
        Me.VIOLATION_NPP.Width = 5
        '
        'VIOLATION_TYPE
        '
        Me.VIOLATION_TYPE.AllowUserToSee = False
        Me.VIOLATION_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_TYPE.ContentSpaceChar = ChrW(0)
        Me.VIOLATION_TYPE.DataPropertyName = "VIOLATION_TYPE"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VIOLATION_TYPE.DefaultCellStyle = DataGridViewCellStyle8
        Me.VIOLATION_TYPE.HeaderText = "VIOLATION_TYPE"
        Me.VIOLATION_TYPE.Name = "VIOLATION_TYPE"
        Me.VIOLATION_TYPE.ReadOnly = True
        Me.VIOLATION_TYPE.Visible = False
        Me.VIOLATION_TYPE.Width = 5
        '
        'PR_IN
        '
        Me.PR_IN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_IN.ColumnHeaderVisible = False
        Me.PR_IN.DataPropertyName = "PR_IN"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = Nothing
        Me.PR_IN.DefaultCellStyle = DataGridViewCellStyle9
        Me.PR_IN.HeaderText = "Включено в ЭС"
        Me.PR_IN.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_IN.Name = "PR_IN"
        Me.PR_IN.ReadOnly = True
        Me.PR_IN.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_IN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_IN.Width = 30
        '
        'PR_CLOSE
        '
        Me.PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_CLOSE.ColumnHeaderVisible = False
        Me.PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = Nothing
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle10
        Me.PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PR_CLOSE.Name = "PR_CLOSE"
        Me.PR_CLOSE.ReadOnly = True
        Me.PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_CLOSE.Width = 30
        '
        'NAMER
        '
        Me.NAMER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle11
        Me.NAMER.HeaderText = "Наименование Клиента Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAMER.Width = 200
        '
        'DATE_VIOLATION
        '
        Me.DATE_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_VIOLATION.ContentSpaceChar = ChrW(0)
        Me.DATE_VIOLATION.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DATE_VIOLATION.DataPropertyName = "DATE_VIOLATION"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd.MM.yyyy"
        Me.DATE_VIOLATION.DefaultCellStyle = DataGridViewCellStyle12
        Me.DATE_VIOLATION.HeaderText = "Дата нарушения"
        Me.DATE_VIOLATION.Name = "DATE_VIOLATION"
        Me.DATE_VIOLATION.ReadOnly = True
        Me.DATE_VIOLATION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DATE_VIOLATION.Width = 85
        '
        'DATE_DEF_VIOLATION
        '
        Me.DATE_DEF_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_DEF_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_DEF_VIOLATION.ContentSpaceChar = ChrW(0)
        Me.DATE_DEF_VIOLATION.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DATE_DEF_VIOLATION.DataPropertyName = "DATE_DEF_VIOLATION"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.DATE_DEF_VIOLATION.DefaultCellStyle = DataGridViewCellStyle13
        Me.DATE_DEF_VIOLATION.HeaderText = "Дата выявления нарушения"
        Me.DATE_DEF_VIOLATION.Name = "DATE_DEF_VIOLATION"
        Me.DATE_DEF_VIOLATION.ReadOnly = True
        Me.DATE_DEF_VIOLATION.Width = 85
        '
        'KOD_VAL
        '
        Me.KOD_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle14
        Me.KOD_VAL.HeaderText = "Код валюты нарушения"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOD_VAL.Width = 80
        '
        'SUM_VIOLATION
        '
        Me.SUM_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SUM_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_VIOLATION.ContentSpaceChar = ChrW(0)
        Me.SUM_VIOLATION.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_VIOLATION.DataPropertyName = "SUM_VIOLATION"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.SUM_VIOLATION.DefaultCellStyle = DataGridViewCellStyle15
        Me.SUM_VIOLATION.HeaderText = "Сумма нарушения"
        Me.SUM_VIOLATION.Name = "SUM_VIOLATION"
        Me.SUM_VIOLATION.ReadOnly = True
        Me.SUM_VIOLATION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUM_VIOLATION.Width = 120
        '
        'N_ACCEPT_AKT
        '
        Me.N_ACCEPT_AKT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_ACCEPT_AKT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_ACCEPT_AKT.ContentSpaceChar = ChrW(0)
        Me.N_ACCEPT_AKT.DataPropertyName = "N_ACCEPT_AKT"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_ACCEPT_AKT.DefaultCellStyle = DataGridViewCellStyle16
        Me.N_ACCEPT_AKT.HeaderText = "Номер НПА"
        Me.N_ACCEPT_AKT.Name = "N_ACCEPT_AKT"
        Me.N_ACCEPT_AKT.ReadOnly = True
        Me.N_ACCEPT_AKT.Visible = False
        Me.N_ACCEPT_AKT.Width = 90
        '
        'D_ACCEPT_AKT
        '
        Me.D_ACCEPT_AKT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_ACCEPT_AKT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT_AKT.ContentSpaceChar = ChrW(0)
        Me.D_ACCEPT_AKT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_ACCEPT_AKT.DataPropertyName = "D_ACCEPT_AKT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.D_ACCEPT_AKT.DefaultCellStyle = DataGridViewCellStyle17
        Me.D_ACCEPT_AKT.HeaderText = "Дата НПА"
        Me.D_ACCEPT_AKT.Name = "D_ACCEPT_AKT"
        Me.D_ACCEPT_AKT.ReadOnly = True
        Me.D_ACCEPT_AKT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_ACCEPT_AKT.Visible = False
        Me.D_ACCEPT_AKT.Width = 83
        '
        'N_PUNKT
        '
        Me.N_PUNKT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PUNKT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PUNKT.ContentSpaceChar = ChrW(0)
        Me.N_PUNKT.DataPropertyName = "N_PUNKT"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PUNKT.DefaultCellStyle = DataGridViewCellStyle18
        Me.N_PUNKT.HeaderText = "Номер подпункта, пункта, части, статьи НПА"
        Me.N_PUNKT.Name = "N_PUNKT"
        Me.N_PUNKT.ReadOnly = True
        Me.N_PUNKT.Visible = False
        '
        'NPA
        '
        Me.NPA.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPA.ContentSpaceChar = ChrW(0)
        Me.NPA.DataPropertyName = "NPA"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPA.DefaultCellStyle = DataGridViewCellStyle19
        Me.NPA.HeaderText = "Ссылка на НПА"
        Me.NPA.Name = "NPA"
        Me.NPA.ReadOnly = True
        Me.NPA.Width = 200
        '
        'PR_USER_ADD
        '
        Me.PR_USER_ADD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_USER_ADD.ContentSpaceChar = ChrW(0)
        Me.PR_USER_ADD.DataPropertyName = "PR_USER_ADD"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_USER_ADD.DefaultCellStyle = DataGridViewCellStyle20
        Me.PR_USER_ADD.HeaderText = "Статус информации"
        Me.PR_USER_ADD.Name = "PR_USER_ADD"
        Me.PR_USER_ADD.ReadOnly = True
        Me.PR_USER_ADD.Width = 150
        '
        'N_PS
        '
        Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle21
        Me.N_PS.HeaderText = "УНК"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS.Width = 143
        '
        'D_PS
        '
        Me.D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle22
        Me.D_PS.HeaderText = "Дата УК"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'D_CLOSE
        '
        Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle23
        Me.D_CLOSE.HeaderText = "Дата снятия с учёта УК"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_CLOSE.Width = 89
        '
        'SPR_TYPE
        '
        Me.SPR_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_TYPE.ContentSpaceChar = ChrW(0)
        Me.SPR_TYPE.DataPropertyName = "SPR_TYPE"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_TYPE.DefaultCellStyle = DataGridViewCellStyle24
        Me.SPR_TYPE.HeaderText = "Источник информации о нарушении"
        Me.SPR_TYPE.Name = "SPR_TYPE"
        Me.SPR_TYPE.ReadOnly = True
        Me.SPR_TYPE.Width = 230
        '
        'SPR_NUMBER
        '
        Me.SPR_NUMBER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_NUMBER.ContentSpaceChar = ChrW(0)
        Me.SPR_NUMBER.DataPropertyName = "SPR_NUMBER"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_NUMBER.DefaultCellStyle = DataGridViewCellStyle25
        Me.SPR_NUMBER.HeaderText = "Номер Справки"
        Me.SPR_NUMBER.Name = "SPR_NUMBER"
        Me.SPR_NUMBER.ReadOnly = True
        Me.SPR_NUMBER.Width = 70
        '
        'SPR_NPP
        '
        Me.SPR_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_NPP.ContentSpaceChar = ChrW(0)
        Me.SPR_NPP.DataPropertyName = "SPR_NPP"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_NPP.DefaultCellStyle = DataGridViewCellStyle26
        Me.SPR_NPP.HeaderText = "Номер строки в Справке"
        Me.SPR_NPP.Name = "SPR_NPP"
        Me.SPR_NPP.ReadOnly = True
        Me.SPR_NPP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPR_NPP.Width = 70
        '
        'SPR_D_DOC
        '
        Me.SPR_D_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_D_DOC.ContentSpaceChar = ChrW(0)
        Me.SPR_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.SPR_D_DOC.DataPropertyName = "SPR_D_DOC"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.Format = "dd.MM.yyyy"
        Me.SPR_D_DOC.DefaultCellStyle = DataGridViewCellStyle27
        Me.SPR_D_DOC.HeaderText = "Дата зачисления / Дата ПД"
        Me.SPR_D_DOC.Name = "SPR_D_DOC"
        Me.SPR_D_DOC.ReadOnly = True
        Me.SPR_D_DOC.Width = 300
        '
        'SPR_N_DOC
        '
        Me.SPR_N_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_N_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_N_DOC.ContentSpaceChar = ChrW(0)
        Me.SPR_N_DOC.DataPropertyName = "SPR_N_DOC"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_N_DOC.DefaultCellStyle = DataGridViewCellStyle28
        Me.SPR_N_DOC.HeaderText = "Номер документа"
        Me.SPR_N_DOC.Name = "SPR_N_DOC"
        Me.SPR_N_DOC.ReadOnly = True
        Me.SPR_N_DOC.Width = 150
        '
        'SPR_D_FILL
        '
        Me.SPR_D_FILL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_D_FILL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_D_FILL.ContentSpaceChar = ChrW(0)
        Me.SPR_D_FILL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.SPR_D_FILL.DataPropertyName = "SPR_D_FILL"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Format = "dd.MM.yyyy"
        Me.SPR_D_FILL.DefaultCellStyle = DataGridViewCellStyle29
        Me.SPR_D_FILL.HeaderText = "Дата заполнения Справки"
        Me.SPR_D_FILL.Name = "SPR_D_FILL"
        Me.SPR_D_FILL.ReadOnly = True
        Me.SPR_D_FILL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'SPR_D_PRED
        '
        Me.SPR_D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_D_PRED.ContentSpaceChar = ChrW(0)
        Me.SPR_D_PRED.DataPropertyName = "SPR_D_PRED"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "dd.MM.yyyy"
        Me.SPR_D_PRED.DefaultCellStyle = DataGridViewCellStyle30
        Me.SPR_D_PRED.HeaderText = "Дата представления Справки"
        Me.SPR_D_PRED.Name = "SPR_D_PRED"
        Me.SPR_D_PRED.ReadOnly = True
        '
        'SPR_D_CHECK
        '
        Me.SPR_D_CHECK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_D_CHECK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_D_CHECK.ContentSpaceChar = ChrW(0)
        Me.SPR_D_CHECK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.SPR_D_CHECK.DataPropertyName = "SPR_D_CHECK"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.Format = "dd.MM.yyyy"
        Me.SPR_D_CHECK.DefaultCellStyle = DataGridViewCellStyle31
        Me.SPR_D_CHECK.HeaderText = "Дата окончания контрольного срока"
        Me.SPR_D_CHECK.Name = "SPR_D_CHECK"
        Me.SPR_D_CHECK.ReadOnly = True
        '
        'SPR_COUNT_DIFF
        '
        Me.SPR_COUNT_DIFF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_COUNT_DIFF.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_COUNT_DIFF.ContentSpaceChar = ChrW(0)
        Me.SPR_COUNT_DIFF.DataPropertyName = "SPR_COUNT_DIFF"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_COUNT_DIFF.DefaultCellStyle = DataGridViewCellStyle32
        Me.SPR_COUNT_DIFF.HeaderText = "Количество дней просрочки"
        Me.SPR_COUNT_DIFF.Name = "SPR_COUNT_DIFF"
        Me.SPR_COUNT_DIFF.ReadOnly = True
        '
        'NPP
        '
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPP.ContentSpaceChar = ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle33
        Me.NPP.HeaderText = "Номер платежа"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NPP.Width = 55
        '
        'D_REFER
        '
        Me.D_REFER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_REFER.HeaderText = "Дата платежа"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        '
        'N_REFER
        '
        Me.N_REFER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.ContentSpaceChar = ChrW(0)
        Me.N_REFER.DataPropertyName = "N_REFER"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.DefaultCellStyle = DataGridViewCellStyle35
        Me.N_REFER.HeaderText = "Номер референса"
        Me.N_REFER.Name = "N_REFER"
        Me.N_REFER.ReadOnly = True
        Me.N_REFER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OPL_ID.ContentSpaceChar = ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle36
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        Me.OPL_ID.Width = 5
        '
        'UID_NAME
        '
        Me.UID_NAME.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.UID_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.ContentSpaceChar = ChrW(0)
        Me.UID_NAME.DataPropertyName = "UID_NAME"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.UID_NAME.DefaultCellStyle = DataGridViewCellStyle37
        Me.UID_NAME.HeaderText = "Ф.И.О. Пользователя"
        Me.UID_NAME.Name = "UID_NAME"
        Me.UID_NAME.ReadOnly = True
        Me.UID_NAME.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'NSET
        '
        Me.NSET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NSET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NSET.ContentSpaceChar = ChrW(0)
        Me.NSET.DataPropertyName = "NSET"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NSET.DefaultCellStyle = DataGridViewCellStyle38
        Me.NSET.HeaderText = "Сетевой номер Пользователя"
        Me.NSET.Name = "NSET"
        Me.NSET.ReadOnly = True
        Me.NSET.Width = 80
        '
        'DATE_CRT_VIOLATION
        '
        Me.DATE_CRT_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_CRT_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_CRT_VIOLATION.ContentSpaceChar = ChrW(0)
        Me.DATE_CRT_VIOLATION.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DATE_CRT_VIOLATION.DataPropertyName = "DATE_CRT_VIOLATION"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "dd.MM.yyyy"
        Me.DATE_CRT_VIOLATION.DefaultCellStyle = DataGridViewCellStyle39
        Me.DATE_CRT_VIOLATION.HeaderText = "Дата ввода нарушения"
        Me.DATE_CRT_VIOLATION.Name = "DATE_CRT_VIOLATION"
        Me.DATE_CRT_VIOLATION.ReadOnly = True
        Me.DATE_CRT_VIOLATION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'PRIM
        '
        Me.PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.ContentSpaceChar = ChrW(0)
        Me.PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle40
        Me.PRIM.HeaderText = "Примечание"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        '
        'SPR_PS_ID
        '
        Me.SPR_PS_ID.AllowUserToSee = False
        Me.SPR_PS_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_PS_ID.ContentSpaceChar = ChrW(0)
        Me.SPR_PS_ID.DataPropertyName = "SPR_PS_ID"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_PS_ID.DefaultCellStyle = DataGridViewCellStyle41
        Me.SPR_PS_ID.HeaderText = "SPR_PS_ID"
        Me.SPR_PS_ID.Name = "SPR_PS_ID"
        Me.SPR_PS_ID.ReadOnly = True
        Me.SPR_PS_ID.Visible = False
        Me.SPR_PS_ID.Width = 5
        '
        'N_KONTR
        '
        Me.N_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle42
        Me.N_KONTR.HeaderText = "Номер договора"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        '
        'D_KONTR
        '
        Me.D_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = ChrW(0)
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle43
        Me.D_KONTR.HeaderText = "Дата договора"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        '
        'PS_IV_I_ID
        '
        Me.PS_IV_I_ID.AllowUserToSee = False
        Me.PS_IV_I_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_IV_I_ID.ContentSpaceChar = ChrW(0)
        Me.PS_IV_I_ID.DataPropertyName = "PS_IV_I_ID"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_IV_I_ID.DefaultCellStyle = DataGridViewCellStyle44
        Me.PS_IV_I_ID.HeaderText = "PS_IV_I_ID"
        Me.PS_IV_I_ID.Name = "PS_IV_I_ID"
        Me.PS_IV_I_ID.ReadOnly = True
        Me.PS_IV_I_ID.Visible = False
        Me.PS_IV_I_ID.Width = 5
        '
        'PS_IV_II_ID
        '
        Me.PS_IV_II_ID.AllowUserToSee = False
        Me.PS_IV_II_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_IV_II_ID.ContentSpaceChar = ChrW(0)
        Me.PS_IV_II_ID.DataPropertyName = "PS_IV_II_ID"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_IV_II_ID.DefaultCellStyle = DataGridViewCellStyle45
        Me.PS_IV_II_ID.HeaderText = "PS_IV_II_ID"
        Me.PS_IV_II_ID.Name = "PS_IV_II_ID"
        Me.PS_IV_II_ID.ReadOnly = True
        Me.PS_IV_II_ID.Visible = False
        Me.PS_IV_II_ID.Width = 5
        '
        'MOD_ID
        '
        Me.MOD_ID.AllowUserToSee = False
        Me.MOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOD_ID.ContentSpaceChar = ChrW(0)
        Me.MOD_ID.DataPropertyName = "MOD_ID"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.MOD_ID.DefaultCellStyle = DataGridViewCellStyle46
        Me.MOD_ID.HeaderText = "MOD_ID"
        Me.MOD_ID.Name = "MOD_ID"
        Me.MOD_ID.ReadOnly = True
        Me.MOD_ID.Visible = False
        Me.MOD_ID.Width = 5
        '
        'VO_ID
        '
        Me.VO_ID.AllowUserToSee = False
        Me.VO_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VO_ID.ContentSpaceChar = ChrW(0)
        Me.VO_ID.DataPropertyName = "VO_ID"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VO_ID.DefaultCellStyle = DataGridViewCellStyle47
        Me.VO_ID.HeaderText = "VO_ID"
        Me.VO_ID.Name = "VO_ID"
        Me.VO_ID.ReadOnly = True
        Me.VO_ID.Visible = False
        Me.VO_ID.Width = 5
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.ContentSpaceChar = ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle48
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        Me.PD_ID.Width = 5
        '
        'SPR_D_PRED_STAT
        '
        Me.SPR_D_PRED_STAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_D_PRED_STAT.ContentSpaceChar = ChrW(0)
        Me.SPR_D_PRED_STAT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.SPR_D_PRED_STAT.DataPropertyName = "SPR_D_PRED_STAT"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.Format = "dd.MM.yyyy"
        Me.SPR_D_PRED_STAT.DefaultCellStyle = DataGridViewCellStyle49
        Me.SPR_D_PRED_STAT.HeaderText = "Дата представления стат. формы"
        Me.SPR_D_PRED_STAT.Name = "SPR_D_PRED_STAT"
        Me.SPR_D_PRED_STAT.ReadOnly = True
        Me.SPR_D_PRED_STAT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPR_D_PRED_STAT.Width = 140
        '
        'SERVICE_OFFICE
        '
        Me.SERVICE_OFFICE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SERVICE_OFFICE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SERVICE_OFFICE.ContentSpaceChar = ChrW(0)
        Me.SERVICE_OFFICE.DataPropertyName = "SERVICE_OFFICE"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SERVICE_OFFICE.DefaultCellStyle = DataGridViewCellStyle50
        Me.SERVICE_OFFICE.HeaderText = "Обслуживающий офис Банка"
        Me.SERVICE_OFFICE.Name = "SERVICE_OFFICE"
        Me.SERVICE_OFFICE.ReadOnly = True
        Me.SERVICE_OFFICE.Width = 400
        '
        'PR_USER_ADD_INT
        '
        Me.PR_USER_ADD_INT.AllowUserToSee = False
        Me.PR_USER_ADD_INT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_USER_ADD_INT.ContentSpaceChar = ChrW(0)
        Me.PR_USER_ADD_INT.DataPropertyName = "PR_USER_ADD_INT"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_USER_ADD_INT.DefaultCellStyle = DataGridViewCellStyle51
        Me.PR_USER_ADD_INT.HeaderText = "PR_USER_ADD_INT"
        Me.PR_USER_ADD_INT.Name = "PR_USER_ADD_INT"
        Me.PR_USER_ADD_INT.ReadOnly = True
        Me.PR_USER_ADD_INT.Visible = False
        Me.PR_USER_ADD_INT.Width = 5
        '
        'DocumentsContextMenu
        '
        Me.DocumentsContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuAdd, Me.menuEdit, Me.menuDelete, Me.ToolStripSeparator1, Me.menuIncludeInES, menuSeparator1, Me.menuLock, menuSeparator2, Me.menuMass, Me.menuSeparator3, Me.menuCopyValue, Me.menuSearch, Me.ToolStripSeparator3, Me.menuMoveToNextMonth, Me.menuCopyToNextMonth, Me.menuSeparator173FZ, Me.menuChangeType, Me.menuDelFromVBK})
        Me.DocumentsContextMenu.Name = "contextMenu"
        Me.DocumentsContextMenu.Size = New System.Drawing.Size(323, 304)
        '
        'menuAdd
        '
        Me.menuAdd.Name = "menuAdd"
        Me.menuAdd.Size = New System.Drawing.Size(322, 22)
        Me.menuAdd.Text = "Добавить"
        '
        'menuEdit
        '
        Me.menuEdit.Name = "menuEdit"
        Me.menuEdit.Size = New System.Drawing.Size(322, 22)
        Me.menuEdit.Text = "Изменить"
        '
        'menuDelete
        '
        Me.menuDelete.Name = "menuDelete"
        Me.menuDelete.Size = New System.Drawing.Size(322, 22)
        Me.menuDelete.Text = "Удалить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(319, 6)
        '
        'menuIncludeInES
        '
        Me.menuIncludeInES.Name = "menuIncludeInES"
        Me.menuIncludeInES.Size = New System.Drawing.Size(322, 22)
        Me.menuIncludeInES.Text = "Включить/исключить в/из ЭС"
        '
        'menuLock
        '
        Me.menuLock.Name = "menuLock"
        Me.menuLock.Size = New System.Drawing.Size(322, 22)
        Me.menuLock.Text = "Открыть/закрыть для редактирования"
        '
        'menuMass
        '
        Me.menuMass.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuMassDelete, Me.ToolStripSeparator2, Me.menuMassIncludeInES, Me.menuMassExcludeFromES, menuMassSeparator1, Me.menuMassUnlock, Me.menuMassLock, Me.ToolStripSeparator4, Me.menuMassMoveToNextMonth, Me.menuMassCopyToNextMonth})
        Me.menuMass.Image = My.Resources.Resources.img_Checkboxes_48x48
        Me.menuMass.Name = "menuMass"
        Me.menuMass.Size = New System.Drawing.Size(322, 22)
        Me.menuMass.Text = "Операции с выбранными объектами"
        '
        'menuMassDelete
        '
        Me.menuMassDelete.Image = My.Resources.Resources.img_actionDELETE_24x24
        Me.menuMassDelete.Name = "menuMassDelete"
        Me.menuMassDelete.Size = New System.Drawing.Size(288, 22)
        Me.menuMassDelete.Text = "Удалить"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(285, 6)
        '
        'menuMassIncludeInES
        '
        Me.menuMassIncludeInES.Name = "menuMassIncludeInES"
        Me.menuMassIncludeInES.Size = New System.Drawing.Size(288, 22)
        Me.menuMassIncludeInES.Text = "Включить в ЭС"
        '
        'menuMassExcludeFromES
        '
        Me.menuMassExcludeFromES.Name = "menuMassExcludeFromES"
        Me.menuMassExcludeFromES.Size = New System.Drawing.Size(288, 22)
        Me.menuMassExcludeFromES.Text = "Исключить из ЭС"
        '
        'menuMassUnlock
        '
        Me.menuMassUnlock.Image = My.Resources.Resources.img_actionUNLOCK_24x24
        Me.menuMassUnlock.Name = "menuMassUnlock"
        Me.menuMassUnlock.Size = New System.Drawing.Size(288, 22)
        Me.menuMassUnlock.Text = "Открыть для редактирования"
        '
        'menuMassLock
        '
        Me.menuMassLock.Image = My.Resources.Resources.img_actionLOCK_24x24
        Me.menuMassLock.Name = "menuMassLock"
        Me.menuMassLock.Size = New System.Drawing.Size(288, 22)
        Me.menuMassLock.Text = "Закрыть для редактирования"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(285, 6)
        '
        'menuMassMoveToNextMonth
        '
        Me.menuMassMoveToNextMonth.Name = "menuMassMoveToNextMonth"
        Me.menuMassMoveToNextMonth.Size = New System.Drawing.Size(288, 22)
        Me.menuMassMoveToNextMonth.Text = "Перенести в другой отчётный период"
        '
        'menuMassCopyToNextMonth
        '
        Me.menuMassCopyToNextMonth.Name = "menuMassCopyToNextMonth"
        Me.menuMassCopyToNextMonth.Size = New System.Drawing.Size(288, 22)
        Me.menuMassCopyToNextMonth.Text = "Копировать в другой отчётный период"
        '
        'menuSeparator3
        '
        Me.menuSeparator3.Name = "menuSeparator3"
        Me.menuSeparator3.Size = New System.Drawing.Size(319, 6)
        '
        'menuCopyValue
        '
        Me.menuCopyValue.Name = "menuCopyValue"
        Me.menuCopyValue.Size = New System.Drawing.Size(322, 22)
        Me.menuCopyValue.Text = "Копировать «%;VALUE%»"
        '
        'menuSearch
        '
        Me.menuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.menuSearch.Name = "menuSearch"
        Me.menuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.F Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me.menuSearch.Size = New System.Drawing.Size(322, 22)
        Me.menuSearch.Text = "Поиск"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(319, 6)
        '
        'menuMoveToNextMonth
        '
        Me.menuMoveToNextMonth.Name = "menuMoveToNextMonth"
        Me.menuMoveToNextMonth.Size = New System.Drawing.Size(322, 22)
        Me.menuMoveToNextMonth.Text = "Перенести в другой отчётный период"
        '
        'menuCopyToNextMonth
        '
        Me.menuCopyToNextMonth.Name = "menuCopyToNextMonth"
        Me.menuCopyToNextMonth.Size = New System.Drawing.Size(322, 22)
        Me.menuCopyToNextMonth.Text = "Копировать в другой отчётный период"
        '
        'menuSeparator173FZ
        '
        Me.menuSeparator173FZ.Name = "menuSeparator173FZ"
        Me.menuSeparator173FZ.Size = New System.Drawing.Size(319, 6)
        '
        'menuChangeType
        '
        Me.menuChangeType.Name = "menuChangeType"
        Me.menuChangeType.Size = New System.Drawing.Size(322, 22)
        Me.menuChangeType.Text = "Изменить тип нарушения"
        '
        'menuDelFromVBK
        '
        Me.menuDelFromVBK.Name = "menuDelFromVBK"
        Me.menuDelFromVBK.Size = New System.Drawing.Size(322, 22)
        Me.menuDelFromVBK.Text = "Не выявлять нарушение и исключить из ВБК"
        '
        'btnMakeVBK
        '
        Me.btnMakeVBK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeVBK.BackColor = System.Drawing.Color.Transparent
        Me.btnMakeVBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeVBK.Location = New System.Drawing.Point(8, 571)
        Me.btnMakeVBK.Name = "btnMakeVBK"
        Me.btnMakeVBK.Size = New System.Drawing.Size(239, 25)
        Me.btnMakeVBK.TabIndex = 31
        Me.btnMakeVBK.Text = "Сформировать ЭВБК и архивный файл"
        Me.btnMakeVBK.UseVisualStyleBackColor = False
        '
        'btnMakeESPD
        '
        Me.btnMakeESPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnMakeESPD.BackColor = System.Drawing.Color.Transparent
        Me.btnMakeESPD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnMakeESPD.Location = New System.Drawing.Point(253, 571)
        Me.btnMakeESPD.Name = "btnMakeESPD"
        Me.btnMakeESPD.Size = New System.Drawing.Size(239, 25)
        Me.btnMakeESPD.TabIndex = 33
        Me.btnMakeESPD.Text = "Сформировать ЭСПД и архивный файл"
        Me.btnMakeESPD.UseVisualStyleBackColor = False
        '
        'Frm4498U
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(791, 659)
        Me.Controls.Add(Me.btnMakeESPD)
        Me.Controls.Add(Me.btnMakeVBK)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm4498U"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "Frm4498U"
        Me.Text = "Выявление нарушений"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabFilter.ResumeLayout(False)
        Me.TabOsnov.ResumeLayout(False)
        Me.TabDATE.ResumeLayout(False)
        Me.TabDATE.PerformLayout()
        Me.TabDop.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.GridVIOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentsContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
