Partial Class FrmTransferInformationCl_to_Cl
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle135 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle136 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbResidentsFrom = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResidentFrom = New System.Windows.Forms.Button()
        Me.cmbResidentsTo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnFindResidentTo = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabUK = New System.Windows.Forms.TabPage()
        Me.GridUK = New BCCAS.Data.GridView()
        Me.GridViewTextBoxColumn1 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.UK_RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn3 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewImageColumn1 = New BCCAS.Data.GridViewImageColumn()
        Me.GridViewImageColumn2 = New BCCAS.Data.GridViewImageColumn()
        Me.PS_TYPE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMEB_OFORM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn4 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn5 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn6 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PRED = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn11 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn12 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn13 = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.GridViewTextBoxColumn14 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn15 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GridViewTextBoxColumn16 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_NOT_USE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabDogovor = New System.Windows.Forms.TabPage()
        Me.GridDogovor = New BCCAS.Data.GridView()
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DOG_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_DOG_NPP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PR_CLOSE = New BCCAS.Data.GridViewImageColumn()
        Me.PR_LOAD = New BCCAS.Data.GridViewImageColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_KONTR_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SALDO = New BCCAS.Data.GridViewTextBoxColumn()
        Me.ZADOL_DEBT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SALDO_OPL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SALDO_PD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_BEGIN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_ROWS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_N_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_DOPSOGL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_NAMEP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IN_PART_KODS_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_R3_G7 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_F2_R3_G8 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_F2_R3_G10___F2_R3_1_G9 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.VID_USLUG = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_CHECK_321P = New BCCAS.Data.GridViewImageColumn()
        Me.LAST_PRIM_PREDMET = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_PRIM_FIO_OTV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_PRIM = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_AUTHORISE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.LAST_U_ISB_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.IS_CONTRACT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.rbDogovor = New System.Windows.Forms.RadioButton()
        Me.rbUK = New System.Windows.Forms.RadioButton()
        Me.rbAll = New System.Windows.Forms.RadioButton()
        Me.btnTransfer = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnProtocol = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabUK.SuspendLayout()
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDogovor.SuspendLayout()
        CType(Me.GridDogovor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbResidentsFrom
        '
        Me.cmbResidentsFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidentsFrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidentsFrom.Location = New System.Drawing.Point(320, 9)
        Me.cmbResidentsFrom.Name = "cmbResidentsFrom"
        Me.cmbResidentsFrom.Size = New System.Drawing.Size(436, 21)
        Me.cmbResidentsFrom.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(302, 21)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Клиент Банка, от которого переносится информация"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResidentFrom
        '
        Me.btnFindResidentFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResidentFrom.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResidentFrom.Location = New System.Drawing.Point(762, 8)
        Me.btnFindResidentFrom.Name = "btnFindResidentFrom"
        Me.btnFindResidentFrom.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResidentFrom.TabIndex = 3
        Me.btnFindResidentFrom.TabStop = False
        '
        'cmbResidentsTo
        '
        Me.cmbResidentsTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidentsTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidentsTo.Location = New System.Drawing.Point(320, 42)
        Me.cmbResidentsTo.Name = "cmbResidentsTo"
        Me.cmbResidentsTo.Size = New System.Drawing.Size(436, 21)
        Me.cmbResidentsTo.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Клиент Банка, к которому переносится информация"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResidentTo
        '
        Me.btnFindResidentTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResidentTo.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResidentTo.Location = New System.Drawing.Point(762, 41)
        Me.btnFindResidentTo.Name = "btnFindResidentTo"
        Me.btnFindResidentTo.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResidentTo.TabIndex = 6
        Me.btnFindResidentTo.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tabs)
        Me.GroupBox1.Controls.Add(Me.rbDogovor)
        Me.GroupBox1.Controls.Add(Me.rbUK)
        Me.GroupBox1.Controls.Add(Me.rbAll)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 72)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 364)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Состав переносимой информации"
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabUK)
        Me.tabs.Controls.Add(Me.tabDogovor)
        Me.tabs.Location = New System.Drawing.Point(7, 43)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(762, 315)
        Me.tabs.TabIndex = 11
        '
        'tabUK
        '
        Me.tabUK.BackColor = System.Drawing.SystemColors.Control
        Me.tabUK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabUK.Controls.Add(Me.GridUK)
        Me.tabUK.Location = New System.Drawing.Point(4, 22)
        Me.tabUK.Name = "tabUK"
        Me.tabUK.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUK.Size = New System.Drawing.Size(754, 289)
        Me.tabUK.TabIndex = 0
        Me.tabUK.Text = "Список УК"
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
        Me.GridUK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn1, Me.UK_RESIDENT_ID, Me.PS_ID, Me.GridViewTextBoxColumn3, Me.GridViewImageColumn1, Me.GridViewImageColumn2, Me.PS_TYPE, Me.ACT, Me.NAMEB_OFORM, Me.N_PS, Me.D_PS, Me.GridViewTextBoxColumn4, Me.GridViewTextBoxColumn5, Me.GridViewTextBoxColumn6, Me.GridViewTextBoxColumn7, Me.D_PRED, Me.GridViewTextBoxColumn8, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn11, Me.GridViewTextBoxColumn12, Me.VALK, Me.SUMK, Me.D_END, Me.R3_G7, Me.F2_R3_G8, Me.F2_R3_G10___F2_R3_1_G9, Me.GridViewTextBoxColumn13, Me.CHECK_321P, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE, Me.N_PS_MOD_LAST, Me.D_PS_MOD_LAST, Me.N_PS_DR, Me.F1_VBK_R7_2_1_PRIZ, Me.F1_7_2_KOD_DAYS, Me.F2_R61_G1___F2_R8_1_G1, Me.F2_R61_G2___F2_R8_1_G2, Me.F2_R61_G3___F2_R8_1_G3, Me.F2_R61_G4___F2_R8_1_G4, Me.F2_R62_G1___F2_R8_3_G1, Me.F2_R62_G2___F2_R8_3_G2, Me.F2_R66_INVEST___F2_R9_3_INVEST, Me.F2_R67_SUM___F2_R9_4_SUM, Me.PRIM, Me.PR_SALDO, Me.GridViewTextBoxColumn14, Me.GridViewTextBoxColumn15, Me.GridViewTextBoxColumn16, Me.U_ISB_ID, Me.PRIZ_138, Me.PRIZ_NOT_USE})
        DataGridViewCellStyle136.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle136.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle136.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle136.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle136.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle136.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle136.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridUK.DefaultCellStyle = DataGridViewCellStyle136
        Me.GridUK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUK.Legend = Nothing
        Me.GridUK.Location = New System.Drawing.Point(3, 3)
        Me.GridUK.Name = "GridUK"
        Me.GridUK.ReadOnly = True
        Me.GridUK.RowHeadersVisible = False
        Me.GridUK.RowHeadersWidth = 45
        Me.GridUK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle135.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridUK.RowsDefaultCellStyle = DataGridViewCellStyle135
        Me.GridUK.RowTemplate.Height = 19
        Me.GridUK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridUK.Size = New System.Drawing.Size(746, 281)
        Me.GridUK.TabIndex = 12
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.AllowUserToSee = False
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridViewTextBoxColumn1.HeaderText = "BANK_ID"
        Me.GridViewTextBoxColumn1.IsPrimaryKey = True
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Visible = False
        '
        'UK_RESIDENT_ID
        '
        Me.UK_RESIDENT_ID.AllowUserToSee = False
        Me.UK_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UK_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UK_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.UK_RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.UK_RESIDENT_ID.IsPrimaryKey = True
        Me.UK_RESIDENT_ID.Name = "UK_RESIDENT_ID"
        Me.UK_RESIDENT_ID.ReadOnly = True
        Me.UK_RESIDENT_ID.Visible = False
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        '
        'GridViewTextBoxColumn3
        '
        Me.GridViewTextBoxColumn3.AllowUserToSee = False
        Me.GridViewTextBoxColumn3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn3.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridViewTextBoxColumn3.HeaderText = "IS_CONTRACT"
        Me.GridViewTextBoxColumn3.Name = "GridViewTextBoxColumn3"
        Me.GridViewTextBoxColumn3.ReadOnly = True
        Me.GridViewTextBoxColumn3.Visible = False
        '
        'GridViewImageColumn1
        '
        Me.GridViewImageColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewImageColumn1.ColumnHeaderVisible = False
        Me.GridViewImageColumn1.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = Nothing
        Me.GridViewImageColumn1.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridViewImageColumn1.HeaderText = "Закрыт для редактирования"
        Me.GridViewImageColumn1.Image = My.Resources.Resources.img_Lock_16x16
        Me.GridViewImageColumn1.Name = "GridViewImageColumn1"
        Me.GridViewImageColumn1.ReadOnly = True
        Me.GridViewImageColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewImageColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GridViewImageColumn1.Width = 30
        '
        'GridViewImageColumn2
        '
        Me.GridViewImageColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewImageColumn2.ColumnHeaderVisible = False
        Me.GridViewImageColumn2.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.GridViewImageColumn2.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridViewImageColumn2.HeaderText = "Загружен из АБС"
        Me.GridViewImageColumn2.Image = My.Resources.Resources.img_Load_16x16
        Me.GridViewImageColumn2.Name = "GridViewImageColumn2"
        Me.GridViewImageColumn2.ReadOnly = True
        Me.GridViewImageColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridViewImageColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.GridViewImageColumn2.Width = 30
        '
        'PS_TYPE
        '
        Me.PS_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_TYPE.DataPropertyName = "PS_TYPE"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.DefaultCellStyle = DataGridViewCellStyle10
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
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.DefaultCellStyle = DataGridViewCellStyle11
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
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle12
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
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle13
        Me.D_PS.HeaderText = "Дата постановки на учёт"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS.Width = 85
        '
        'GridViewTextBoxColumn4
        '
        Me.GridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn4.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.GridViewTextBoxColumn4.DataPropertyName = "SALDO"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.GridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.GridViewTextBoxColumn4.HeaderText = "Сальдо расчетов / Задолженность"
        Me.GridViewTextBoxColumn4.Name = "GridViewTextBoxColumn4"
        Me.GridViewTextBoxColumn4.ReadOnly = True
        Me.GridViewTextBoxColumn4.ToolTipText = "Для контрактов: Сумма платежей - Сумма по ПД" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для " & _
            " договоров: Начальная задолженность + Сумма платежей - Сумма по ПД"
        Me.GridViewTextBoxColumn4.Visible = False
        Me.GridViewTextBoxColumn4.Width = 113
        '
        'GridViewTextBoxColumn5
        '
        Me.GridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn5.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.GridViewTextBoxColumn5.DataPropertyName = "ZADOL_DEBT"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.GridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle15
        Me.GridViewTextBoxColumn5.HeaderText = "Задолженность (начальная)"
        Me.GridViewTextBoxColumn5.Name = "GridViewTextBoxColumn5"
        Me.GridViewTextBoxColumn5.ReadOnly = True
        Me.GridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn5.Visible = False
        '
        'GridViewTextBoxColumn6
        '
        Me.GridViewTextBoxColumn6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn6.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn6.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn6.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.GridViewTextBoxColumn6.DataPropertyName = "SALDO_OPL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.GridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridViewTextBoxColumn6.HeaderText = "Сальдо расчетов / Задолженность (Сумма платежей)"
        Me.GridViewTextBoxColumn6.Name = "GridViewTextBoxColumn6"
        Me.GridViewTextBoxColumn6.ReadOnly = True
        Me.GridViewTextBoxColumn6.ToolTipText = "Графа 3 - Графа 4"
        Me.GridViewTextBoxColumn6.Visible = False
        Me.GridViewTextBoxColumn6.Width = 131
        '
        'GridViewTextBoxColumn7
        '
        Me.GridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.GridViewTextBoxColumn7.DataPropertyName = "SALDO_PD"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.GridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridViewTextBoxColumn7.HeaderText = "Сальдо расчетов / Задолженность (Сумма по ПД)"
        Me.GridViewTextBoxColumn7.Name = "GridViewTextBoxColumn7"
        Me.GridViewTextBoxColumn7.ReadOnly = True
        Me.GridViewTextBoxColumn7.ToolTipText = "Для контрактов: Графа 5 + Графа 8 - Графа 6 - Графа 7" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Для  договоров: Г" & _
            "рафа 5 - Графа 6"
        Me.GridViewTextBoxColumn7.Visible = False
        Me.GridViewTextBoxColumn7.Width = 123
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle18
        Me.D_PRED.HeaderText = "Дата представления документов"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.Visible = False
        Me.D_PRED.Width = 98
        '
        'GridViewTextBoxColumn8
        '
        Me.GridViewTextBoxColumn8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn8.DataPropertyName = "NAMEP"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle19
        Me.GridViewTextBoxColumn8.HeaderText = "Наименование основного нерезидента"
        Me.GridViewTextBoxColumn8.Name = "GridViewTextBoxColumn8"
        Me.GridViewTextBoxColumn8.ReadOnly = True
        Me.GridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn8.Visible = False
        Me.GridViewTextBoxColumn8.Width = 195
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.DataPropertyName = "KODS"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle20
        Me.GridViewTextBoxColumn9.HeaderText = "Код страны основного нерезидента"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Visible = False
        Me.GridViewTextBoxColumn9.Width = 90
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.DataPropertyName = "KODS_NAME"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle21
        Me.GridViewTextBoxColumn10.HeaderText = "Наименование страны основного нерезидента"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Visible = False
        Me.GridViewTextBoxColumn10.Width = 192
        '
        'GridViewTextBoxColumn11
        '
        Me.GridViewTextBoxColumn11.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn11.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn11.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle22
        Me.GridViewTextBoxColumn11.HeaderText = "Номер контракта (договора)"
        Me.GridViewTextBoxColumn11.Name = "GridViewTextBoxColumn11"
        Me.GridViewTextBoxColumn11.ReadOnly = True
        Me.GridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn11.Width = 130
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.GridViewTextBoxColumn12.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridViewTextBoxColumn12.HeaderText = "Дата контракта (договора)"
        Me.GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        Me.GridViewTextBoxColumn12.ReadOnly = True
        Me.GridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn12.Width = 83
        '
        'VALK
        '
        Me.VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALK.DefaultCellStyle = DataGridViewCellStyle24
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
        Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle25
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
        Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle26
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
        Me.R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N2"
        Me.R3_G7.DefaultCellStyle = DataGridViewCellStyle27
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
        Me.F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        Me.F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle28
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
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle29
        Me.F2_R3_G10___F2_R3_1_G9.HeaderText = "Код срока привлечения (предоставления)"
        Me.F2_R3_G10___F2_R3_1_G9.Name = "F2_R3_G10___F2_R3_1_G9"
        Me.F2_R3_G10___F2_R3_1_G9.ReadOnly = True
        Me.F2_R3_G10___F2_R3_1_G9.Visible = False
        Me.F2_R3_G10___F2_R3_1_G9.Width = 104
        '
        'GridViewTextBoxColumn13
        '
        Me.GridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn13.DataPropertyName = "VID_USLUG"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle30
        Me.GridViewTextBoxColumn13.HeaderText = "Код вида работ, услуг"
        Me.GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        Me.GridViewTextBoxColumn13.ReadOnly = True
        Me.GridViewTextBoxColumn13.ToolTipText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости и операций неторгового характера"
        Me.GridViewTextBoxColumn13.Visible = False
        Me.GridViewTextBoxColumn13.Width = 80
        '
        'CHECK_321P
        '
        Me.CHECK_321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CHECK_321P.DataPropertyName = "CHECK_321P"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.NullValue = Nothing
        Me.CHECK_321P.DefaultCellStyle = DataGridViewCellStyle31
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
        Me.D_OFORM_PEREVOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.Format = "dd.MM.yyyy"
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle32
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
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle33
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
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle34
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
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle35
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
        Me.D_PS_MOD_LAST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_PS_MOD_LAST.DataPropertyName = "D_PS_MOD_LAST"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "dd.MM.yyyy"
        Me.D_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle36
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
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.DefaultCellStyle = DataGridViewCellStyle37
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
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.NullValue = Nothing
        Me.F1_VBK_R7_2_1_PRIZ.DefaultCellStyle = DataGridViewCellStyle38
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
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.DefaultCellStyle = DataGridViewCellStyle39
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
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.DefaultCellStyle = DataGridViewCellStyle40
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
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.DefaultCellStyle = DataGridViewCellStyle41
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
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.DefaultCellStyle = DataGridViewCellStyle42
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
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.DefaultCellStyle = DataGridViewCellStyle43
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
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.DefaultCellStyle = DataGridViewCellStyle44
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
        Me.F2_R62_G2___F2_R8_3_G2.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.F2_R62_G2___F2_R8_3_G2.DataPropertyName = "F2_R62_G2___F2_R8_3_G2"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle45.Format = "N2"
        Me.F2_R62_G2___F2_R8_3_G2.DefaultCellStyle = DataGridViewCellStyle45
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
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.NullValue = Nothing
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DefaultCellStyle = DataGridViewCellStyle46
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
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.F2_R67_SUM___F2_R9_4_SUM.DataPropertyName = "F2_R67_SUM___F2_R9_4_SUM"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.F2_R67_SUM___F2_R9_4_SUM.DefaultCellStyle = DataGridViewCellStyle47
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
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM.DefaultCellStyle = DataGridViewCellStyle48
        Me.PRIM.HeaderText = "Особые отметки банка"
        Me.PRIM.Name = "PRIM"
        Me.PRIM.ReadOnly = True
        Me.PRIM.Width = 182
        '
        'PR_SALDO
        '
        Me.PR_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_SALDO.DataPropertyName = "PR_SALDO"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.NullValue = Nothing
        Me.PR_SALDO.DefaultCellStyle = DataGridViewCellStyle49
        Me.PR_SALDO.HeaderText = "Учитывать в расчётах все ДТ из подраздела III.II ВБК"
        Me.PR_SALDO.Image = My.Resources.Resources.img_Check_16x16
        Me.PR_SALDO.Name = "PR_SALDO"
        Me.PR_SALDO.ReadOnly = True
        Me.PR_SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_SALDO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_SALDO.Visible = False
        Me.PR_SALDO.Width = 134
        '
        'GridViewTextBoxColumn14
        '
        Me.GridViewTextBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn14.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn14.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn14.DataPropertyName = "DKOR"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.Format = "dd.MM.yyyy HH:mm"
        Me.GridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle50
        Me.GridViewTextBoxColumn14.HeaderText = "Дата и время последней корректировки"
        Me.GridViewTextBoxColumn14.Name = "GridViewTextBoxColumn14"
        Me.GridViewTextBoxColumn14.ReadOnly = True
        Me.GridViewTextBoxColumn14.Visible = False
        Me.GridViewTextBoxColumn14.Width = 110
        '
        'GridViewTextBoxColumn15
        '
        Me.GridViewTextBoxColumn15.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn15.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn15.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn15.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.GridViewTextBoxColumn15.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle51
        Me.GridViewTextBoxColumn15.HeaderText = "Дата загрузки из АБС"
        Me.GridViewTextBoxColumn15.Name = "GridViewTextBoxColumn15"
        Me.GridViewTextBoxColumn15.ReadOnly = True
        Me.GridViewTextBoxColumn15.Visible = False
        Me.GridViewTextBoxColumn15.Width = 73
        '
        'GridViewTextBoxColumn16
        '
        Me.GridViewTextBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn16.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn16.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn16.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.GridViewTextBoxColumn16.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle52
        Me.GridViewTextBoxColumn16.HeaderText = "Дата авторизации"
        Me.GridViewTextBoxColumn16.Name = "GridViewTextBoxColumn16"
        Me.GridViewTextBoxColumn16.ReadOnly = True
        Me.GridViewTextBoxColumn16.Visible = False
        Me.GridViewTextBoxColumn16.Width = 95
        '
        'U_ISB_ID
        '
        Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle53
        Me.U_ISB_ID.HeaderText = "Уникальный идентификатор документа"
        Me.U_ISB_ID.Name = "U_ISB_ID"
        Me.U_ISB_ID.ReadOnly = True
        Me.U_ISB_ID.Visible = False
        Me.U_ISB_ID.Width = 221
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle54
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
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.DefaultCellStyle = DataGridViewCellStyle55
        Me.PRIZ_NOT_USE.HeaderText = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.Name = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.ReadOnly = True
        Me.PRIZ_NOT_USE.Visible = False
        '
        'tabDogovor
        '
        Me.tabDogovor.BackColor = System.Drawing.SystemColors.Control
        Me.tabDogovor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDogovor.Controls.Add(Me.GridDogovor)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 22)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDogovor.Size = New System.Drawing.Size(754, 289)
        Me.tabDogovor.TabIndex = 1
        Me.tabDogovor.Text = "Список контрактов (договоров) без УНК"
        '
        'GridDogovor
        '
        Me.GridDogovor.AllowUserToAddRows = False
        Me.GridDogovor.AllowUserToChooseRows = True
        Me.GridDogovor.AllowUserToDeleteRows = False
        Me.GridDogovor.AllowUserToOrderColumns = True
        Me.GridDogovor.AllowUserToResizeRows = False
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.LightGray
        Me.GridDogovor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle56
        Me.GridDogovor.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridDogovor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridDogovor.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDogovor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.GridDogovor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDogovor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.DOG_ID, Me.LAST_DOG_NPP, Me.PR_CLOSE, Me.PR_LOAD, Me.N_KONTR, Me.D_KONTR, Me.VID_KONTR, Me.VID_KONTR_NAME, Me.LAST_KVALK, Me.LAST_SUMK, Me.SALDO, Me.ZADOL_DEBT, Me.SALDO_OPL, Me.SALDO_PD, Me.LAST_D_BEGIN, Me.LAST_D_END, Me.N_ROWS, Me.LAST_N_DOPSOGL, Me.LAST_D_DOPSOGL, Me.IN_PART_NAMEP, Me.IN_PART_KODS, Me.IN_PART_KODS_NAME, Me.LAST_N_PS, Me.LAST_D_PS, Me.LAST_D_CLOSE, Me.LAST_R3_G7, Me.LAST_F2_R3_G8, Me.LAST_F2_R3_G10___F2_R3_1_G9, Me.VID_USLUG, Me.LAST_CHECK_321P, Me.LAST_PRIM_PREDMET, Me.LAST_PRIM_FIO_OTV, Me.LAST_PRIM, Me.DKOR, Me.D_LOAD, Me.D_AUTHORISE, Me.LAST_U_ISB_ID, Me.IS_CONTRACT, Me.PARTNER_ID})
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle100.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle100.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle100.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle100.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle100.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDogovor.DefaultCellStyle = DataGridViewCellStyle100
        Me.GridDogovor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDogovor.Legend = Nothing
        Me.GridDogovor.Location = New System.Drawing.Point(3, 3)
        Me.GridDogovor.Name = "GridDogovor"
        Me.GridDogovor.ReadOnly = True
        Me.GridDogovor.RowHeadersVisible = False
        Me.GridDogovor.RowHeadersWidth = 45
        Me.GridDogovor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle99.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDogovor.RowsDefaultCellStyle = DataGridViewCellStyle99
        Me.GridDogovor.RowTemplate.Height = 19
        Me.GridDogovor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDogovor.Size = New System.Drawing.Size(746, 281)
        Me.GridDogovor.TabIndex = 13
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle58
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
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle59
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
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DOG_ID.DefaultCellStyle = DataGridViewCellStyle60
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
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_DOG_NPP.DefaultCellStyle = DataGridViewCellStyle61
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
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.NullValue = "Nothing"
        Me.PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle62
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
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.NullValue = "System.Drawing.Bitmap"
        Me.PR_LOAD.DefaultCellStyle = DataGridViewCellStyle63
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
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle64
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
        Me.D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle65.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle65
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
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_KONTR.DefaultCellStyle = DataGridViewCellStyle66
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
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.VID_KONTR_NAME.DefaultCellStyle = DataGridViewCellStyle67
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
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_KVALK.DefaultCellStyle = DataGridViewCellStyle68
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
        Me.LAST_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.LAST_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle69.Format = "N2"
        Me.LAST_SUMK.DefaultCellStyle = DataGridViewCellStyle69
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
        Me.SALDO.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.SALDO.DataPropertyName = "SALDO"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle70.Format = "N2"
        Me.SALDO.DefaultCellStyle = DataGridViewCellStyle70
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
        Me.ZADOL_DEBT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.ZADOL_DEBT.DataPropertyName = "ZADOL_DEBT"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle71.Format = "N2"
        Me.ZADOL_DEBT.DefaultCellStyle = DataGridViewCellStyle71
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
        Me.SALDO_OPL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.SALDO_OPL.DataPropertyName = "SALDO_OPL"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle72.Format = "N2"
        Me.SALDO_OPL.DefaultCellStyle = DataGridViewCellStyle72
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
        Me.SALDO_PD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.SALDO_PD.DataPropertyName = "SALDO_PD"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.Format = "N2"
        Me.SALDO_PD.DefaultCellStyle = DataGridViewCellStyle73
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
        Me.LAST_D_BEGIN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.LAST_D_BEGIN.DataPropertyName = "D_BEGIN"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.Format = "dd.MM.yyyy"
        Me.LAST_D_BEGIN.DefaultCellStyle = DataGridViewCellStyle74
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
        Me.LAST_D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.LAST_D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.Format = "dd.MM.yyyy"
        Me.LAST_D_END.DefaultCellStyle = DataGridViewCellStyle75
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
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_ROWS.DefaultCellStyle = DataGridViewCellStyle76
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
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_N_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle77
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
        Me.LAST_D_DOPSOGL.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.LAST_D_DOPSOGL.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.Format = "dd.MM.yyyy"
        Me.LAST_D_DOPSOGL.DefaultCellStyle = DataGridViewCellStyle78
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
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_NAMEP.DefaultCellStyle = DataGridViewCellStyle79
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
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IN_PART_KODS.DefaultCellStyle = DataGridViewCellStyle80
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
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.IN_PART_KODS_NAME.DefaultCellStyle = DataGridViewCellStyle81
        Me.IN_PART_KODS_NAME.HeaderText = "Наименование страны основного нерезидента"
        Me.IN_PART_KODS_NAME.Name = "IN_PART_KODS_NAME"
        Me.IN_PART_KODS_NAME.ReadOnly = True
        Me.IN_PART_KODS_NAME.Visible = False
        Me.IN_PART_KODS_NAME.Width = 192
        '
        'LAST_N_PS
        '
        Me.LAST_N_PS.AllowUserToSee = False
        Me.LAST_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_N_PS.DefaultCellStyle = DataGridViewCellStyle82
        Me.LAST_N_PS.HeaderText = "Номер УК"
        Me.LAST_N_PS.Name = "LAST_N_PS"
        Me.LAST_N_PS.ReadOnly = True
        Me.LAST_N_PS.Visible = False
        Me.LAST_N_PS.Width = 143
        '
        'LAST_D_PS
        '
        Me.LAST_D_PS.AllowUserToSee = False
        Me.LAST_D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.LAST_D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle83.Format = "dd.MM.yyyy"
        Me.LAST_D_PS.DefaultCellStyle = DataGridViewCellStyle83
        Me.LAST_D_PS.HeaderText = "Дата УК"
        Me.LAST_D_PS.Name = "LAST_D_PS"
        Me.LAST_D_PS.ReadOnly = True
        Me.LAST_D_PS.Visible = False
        Me.LAST_D_PS.Width = 77
        '
        'LAST_D_CLOSE
        '
        Me.LAST_D_CLOSE.AllowUserToSee = False
        Me.LAST_D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.LAST_D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.LAST_D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.Format = "dd.MM.yyyy"
        Me.LAST_D_CLOSE.DefaultCellStyle = DataGridViewCellStyle84
        Me.LAST_D_CLOSE.HeaderText = "Дата снятия с учёта УК"
        Me.LAST_D_CLOSE.Name = "LAST_D_CLOSE"
        Me.LAST_D_CLOSE.ReadOnly = True
        Me.LAST_D_CLOSE.Visible = False
        Me.LAST_D_CLOSE.Width = 98
        '
        'LAST_R3_G7
        '
        Me.LAST_R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.LAST_R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.LAST_R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle85.Format = "N2"
        Me.LAST_R3_G7.DefaultCellStyle = DataGridViewCellStyle85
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
        Me.LAST_F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NUMERIC_STYLE
        Me.LAST_F2_R3_G8.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle86.Format = "N2"
        Me.LAST_F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle86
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
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LAST_F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle87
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
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VID_USLUG.DefaultCellStyle = DataGridViewCellStyle88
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
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle89.NullValue = Nothing
        Me.LAST_CHECK_321P.DefaultCellStyle = DataGridViewCellStyle89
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
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM_PREDMET.DefaultCellStyle = DataGridViewCellStyle90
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
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM_FIO_OTV.DefaultCellStyle = DataGridViewCellStyle91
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
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_PRIM.DefaultCellStyle = DataGridViewCellStyle92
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
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle93.Format = "dd.MM.yyyy HH:mm"
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle93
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
        Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle94.Format = "dd.MM.yyyy"
        Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle94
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
        Me.D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATE_STYLE
        Me.D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle95.Format = "dd.MM.yyyy"
        Me.D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle95
        Me.D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.D_AUTHORISE.Name = "D_AUTHORISE"
        Me.D_AUTHORISE.ReadOnly = True
        Me.D_AUTHORISE.Visible = False
        Me.D_AUTHORISE.Width = 95
        '
        'LAST_U_ISB_ID
        '
        Me.LAST_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LAST_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LAST_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle96
        Me.LAST_U_ISB_ID.HeaderText = "Уникальный идентификатор документа"
        Me.LAST_U_ISB_ID.Name = "LAST_U_ISB_ID"
        Me.LAST_U_ISB_ID.ReadOnly = True
        Me.LAST_U_ISB_ID.Visible = False
        Me.LAST_U_ISB_ID.Width = 221
        '
        'IS_CONTRACT
        '
        Me.IS_CONTRACT.AllowUserToSee = False
        Me.IS_CONTRACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IS_CONTRACT.DataPropertyName = "IS_CONTRACT"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.DefaultCellStyle = DataGridViewCellStyle97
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
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle98
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Visible = False
        '
        'rbDogovor
        '
        Me.rbDogovor.AutoSize = True
        Me.rbDogovor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDogovor.Location = New System.Drawing.Point(332, 20)
        Me.rbDogovor.Name = "rbDogovor"
        Me.rbDogovor.Size = New System.Drawing.Size(280, 17)
        Me.rbDogovor.TabIndex = 10
        Me.rbDogovor.TabStop = True
        Me.rbDogovor.Text = "Информация по контрактам (договорам) без УНК"
        Me.rbDogovor.UseVisualStyleBackColor = True
        '
        'rbUK
        '
        Me.rbUK.AutoSize = True
        Me.rbUK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbUK.Location = New System.Drawing.Point(162, 20)
        Me.rbUK.Name = "rbUK"
        Me.rbUK.Size = New System.Drawing.Size(124, 17)
        Me.rbUK.TabIndex = 9
        Me.rbUK.TabStop = True
        Me.rbUK.Text = "Информация по УК"
        Me.rbUK.UseVisualStyleBackColor = True
        '
        'rbAll
        '
        Me.rbAll.AutoSize = True
        Me.rbAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbAll.Location = New System.Drawing.Point(7, 20)
        Me.rbAll.Name = "rbAll"
        Me.rbAll.Size = New System.Drawing.Size(111, 17)
        Me.rbAll.TabIndex = 8
        Me.rbAll.TabStop = True
        Me.rbAll.Text = "Вся информация"
        Me.rbAll.UseVisualStyleBackColor = True
        '
        'btnTransfer
        '
        Me.btnTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTransfer.Location = New System.Drawing.Point(632, 442)
        Me.btnTransfer.Name = "btnTransfer"
        Me.btnTransfer.Size = New System.Drawing.Size(75, 23)
        Me.btnTransfer.TabIndex = 15
        Me.btnTransfer.TabStop = False
        Me.btnTransfer.Text = "Выполнить"
        Me.btnTransfer.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(713, 442)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 16
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnProtocol
        '
        Me.btnProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtocol.Location = New System.Drawing.Point(12, 442)
        Me.btnProtocol.Name = "btnProtocol"
        Me.btnProtocol.Size = New System.Drawing.Size(75, 23)
        Me.btnProtocol.TabIndex = 14
        Me.btnProtocol.TabStop = False
        Me.btnProtocol.Text = "Протокол"
        Me.btnProtocol.UseVisualStyleBackColor = True
        Me.btnProtocol.Visible = False
        '
        'FrmTransferInformationCl_to_Cl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(800, 477)
        Me.Controls.Add(Me.btnProtocol)
        Me.Controls.Add(Me.btnTransfer)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbResidentsTo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnFindResidentTo)
        Me.Controls.Add(Me.cmbResidentsFrom)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnFindResidentFrom)
        Me.Icon = My.Resources.Resources.ico_Resident
        Me.Name = "FrmTransferInformationCl_to_Cl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Перенос информации от Клиента к Клиенту"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabUK.ResumeLayout(False)
        CType(Me.GridUK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDogovor.ResumeLayout(False)
        CType(Me.GridDogovor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
