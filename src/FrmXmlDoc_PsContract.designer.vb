Partial Class FrmXmlDoc_PsContract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtDate = New System.Windows.Forms.Label()
        Me.txtPassportN = New System.Windows.Forms.Label()
        Me.txtPassportSep1 = New System.Windows.Forms.Label()
        Me.txtPassportSep2 = New System.Windows.Forms.Label()
        Me.txtPassportSep3 = New System.Windows.Forms.Label()
        Me.txtPassportSep4 = New System.Windows.Forms.Label()
        Me.cbPasport_20 = New System.Windows.Forms.ComboBox()
        Me.cbPasport_22 = New System.Windows.Forms.ComboBox()
        Me.txtBank = New System.Windows.Forms.Label()
        Me.tbPasport_1 = New System.Windows.Forms.MaskedTextBox()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.tbBank = New System.Windows.Forms.TextBox()
        Me.tbPasport_2 = New System.Windows.Forms.MaskedTextBox()
        Me.tbPasport_3 = New System.Windows.Forms.MaskedTextBox()
        Me.tbDate = New System.Windows.Forms.MaskedTextBox()
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.txtR12345 = New System.Windows.Forms.Label()
        Me.cbR12345 = New System.Windows.Forms.ComboBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabResident = New System.Windows.Forms.TabPage()
        Me.tbRegDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtRegDate = New System.Windows.Forms.Label()
        Me.tbKpp = New System.Windows.Forms.MaskedTextBox()
        Me.tbInn = New System.Windows.Forms.MaskedTextBox()
        Me.tbRegNum = New System.Windows.Forms.MaskedTextBox()
        Me.txtInnKppSep = New System.Windows.Forms.Label()
        Me.txtInnKpp = New System.Windows.Forms.Label()
        Me.txtRegNum = New System.Windows.Forms.Label()
        Me.tbOfis = New System.Windows.Forms.TextBox()
        Me.txtOfis = New System.Windows.Forms.Label()
        Me.tbKorpus = New System.Windows.Forms.TextBox()
        Me.txtKorpus = New System.Windows.Forms.Label()
        Me.tbDom = New System.Windows.Forms.TextBox()
        Me.txtDom = New System.Windows.Forms.Label()
        Me.tbNPunkt = New System.Windows.Forms.TextBox()
        Me.txtNPunkt = New System.Windows.Forms.Label()
        Me.tbUlica = New System.Windows.Forms.TextBox()
        Me.txtUlica = New System.Windows.Forms.Label()
        Me.tbGorod = New System.Windows.Forms.TextBox()
        Me.txtGorod = New System.Windows.Forms.Label()
        Me.tbRajon = New System.Windows.Forms.TextBox()
        Me.txtRajon = New System.Windows.Forms.Label()
        Me.tbSubject = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.Label()
        Me.tbResident = New System.Windows.Forms.TextBox()
        Me.txtResident = New System.Windows.Forms.Label()
        Me.tabInPart = New System.Windows.Forms.TabPage()
        Me.gvIN_PART = New BCCAS.Data.GridView()
        Me.XML_VBK_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D101 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D102 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D103 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.gbMainInPart = New System.Windows.Forms.GroupBox()
        Me.txtD103 = New System.Windows.Forms.Label()
        Me.txtD102 = New System.Windows.Forms.Label()
        Me.txtD101 = New System.Windows.Forms.Label()
        Me.txtD101_DESC = New System.Windows.Forms.Label()
        Me.txtD103_DESC = New System.Windows.Forms.Label()
        Me.txtD102_DESC = New System.Windows.Forms.Label()
        Me.tabDogovor = New System.Windows.Forms.TabPage()
        Me.cbD107 = New System.Windows.Forms.ComboBox()
        Me.tbD109 = New System.Windows.Forms.MaskedTextBox()
        Me.tbD105 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD106 = New System.Windows.Forms.Label()
        Me.txtD109 = New System.Windows.Forms.Label()
        Me.tbD108 = New System.Windows.Forms.TextBox()
        Me.txtD108 = New System.Windows.Forms.Label()
        Me.txtD107 = New System.Windows.Forms.Label()
        Me.txtD105 = New System.Windows.Forms.Label()
        Me.tbD104 = New System.Windows.Forms.TextBox()
        Me.txtD104 = New System.Windows.Forms.Label()
        Me.tabPsPerevod = New System.Windows.Forms.TabPage()
        Me.gvPS_PEREVOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D111 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D112 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D113 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D114 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPsMod = New System.Windows.Forms.TabPage()
        Me.gvPS_MOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_MOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D115 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D116 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D117 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D118 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TIP = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPasport0 = New System.Windows.Forms.TabPage()
        Me.tbPasport0 = New System.Windows.Forms.TextBox()
        Me.txtPasport0 = New System.Windows.Forms.Label()
        Me.tabRazresh = New System.Windows.Forms.TabPage()
        Me.gbR7_2 = New System.Windows.Forms.GroupBox()
        Me.tbPrk95 = New System.Windows.Forms.TextBox()
        Me.txtPrk95 = New System.Windows.Forms.Label()
        Me.tbPeriodPl = New System.Windows.Forms.MaskedTextBox()
        Me.txtPeriodPl = New System.Windows.Forms.Label()
        Me.gbRAZR = New System.Windows.Forms.GroupBox()
        Me.txtD134 = New System.Windows.Forms.Label()
        Me.txtD133 = New System.Windows.Forms.Label()
        Me.txtD132 = New System.Windows.Forms.Label()
        Me.tbD134 = New System.Windows.Forms.MaskedTextBox()
        Me.tbD133 = New System.Windows.Forms.TextBox()
        Me.tbD132 = New System.Windows.Forms.MaskedTextBox()
        Me.txtD131 = New System.Windows.Forms.Label()
        Me.tbD131 = New System.Windows.Forms.TextBox()
        Me.tabOplata = New System.Windows.Forms.TabPage()
        Me.gvOPLATA = New BCCAS.Data.GridView()
        Me.D201 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D202 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D203 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D204 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D205 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D206 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D207 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D208 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D209 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D210 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D211 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D212 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D298 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_FIXPL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_OPLATA_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabSprConfirm1 = New System.Windows.Forms.TabPage()
        Me.gvPD_III_I = New BCCAS.Data.GridView()
        Me.D301 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D302 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D303 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D304 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D305 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D306 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D307 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D308 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D309 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D310 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D311 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D312 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D398 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM1_REGN0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPR_CONFIRM1_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XML_VBK_SPR_CONFIRM1_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_RAZDEL_VBK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabSprConfirm2 = New System.Windows.Forms.TabPage()
        Me.gvPD_III_II = New BCCAS.Data.GridView()
        Me.D341 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D342 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D343 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D344 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D345 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D346 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D347 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D348 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D349 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D350 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D351 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D352 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D397 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM2_REGN0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPR_CONFIRM2_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XML_VBK_SPR_CONFIRM2_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabR_IV_I = New System.Windows.Forms.TabPage()
        Me.gvVIOLATIONS_IV_I = New BCCAS.Data.GridView()
        Me.D402 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D403 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D404 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D405 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D406 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D407 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D408 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_IV_I_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_IV_I_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_IV_I_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabR_IV_II = New System.Windows.Forms.TabPage()
        Me.gvVIOLATIONS_IV_II = New BCCAS.Data.GridView()
        Me.D422 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D423 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D424 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D425 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D426 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D427 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D428 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D429 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_IV_II_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_IV_II_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_IV_II_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabR_V = New System.Windows.Forms.TabPage()
        Me.gvSALDO = New BCCAS.Data.GridView()
        Me.D501 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D502 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D503 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D504 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D505 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D506 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D507 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D508 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D509 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RV_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RV_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_RV_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPS_7 = New System.Windows.Forms.TabPage()
        Me.tbKBDate2 = New System.Windows.Forms.MaskedTextBox()
        Me.tbKBDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.cbKBPr2 = New System.Windows.Forms.ComboBox()
        Me.txtPS7_KB2 = New System.Windows.Forms.Label()
        Me.cbKBPr1 = New System.Windows.Forms.ComboBox()
        Me.txtPS7_KB1 = New System.Windows.Forms.Label()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbPS.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.tabInPart.SuspendLayout()
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMainInPart.SuspendLayout()
        Me.tabDogovor.SuspendLayout()
        Me.tabPsPerevod.SuspendLayout()
        CType(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsMod.SuspendLayout()
        CType(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPasport0.SuspendLayout()
        Me.tabRazresh.SuspendLayout()
        Me.gbR7_2.SuspendLayout()
        Me.gbRAZR.SuspendLayout()
        Me.tabOplata.SuspendLayout()
        CType(Me.gvOPLATA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSprConfirm1.SuspendLayout()
        CType(Me.gvPD_III_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSprConfirm2.SuspendLayout()
        CType(Me.gvPD_III_II, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabR_IV_I.SuspendLayout()
        CType(Me.gvVIOLATIONS_IV_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabR_IV_II.SuspendLayout()
        CType(Me.gvVIOLATIONS_IV_II, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabR_V.SuspendLayout()
        CType(Me.gvSALDO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPS_7.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.AutoSize = True
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtDate.Location = New System.Drawing.Point(12, 48)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(148, 16)
        Me.txtDate.TabIndex = 0
        Me.txtDate.Text = "Паспорт сделки от"
        '
        'txtPassportN
        '
        Me.txtPassportN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportN.AutoSize = True
        Me.txtPassportN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportN.Location = New System.Drawing.Point(374, 48)
        Me.txtPassportN.Name = "txtPassportN"
        Me.txtPassportN.Size = New System.Drawing.Size(23, 16)
        Me.txtPassportN.TabIndex = 4
        Me.txtPassportN.Text = "№"
        '
        'txtPassportSep1
        '
        Me.txtPassportSep1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep1.AutoSize = True
        Me.txtPassportSep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep1.Location = New System.Drawing.Point(493, 48)
        Me.txtPassportSep1.Name = "txtPassportSep1"
        Me.txtPassportSep1.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep1.TabIndex = 6
        Me.txtPassportSep1.Text = "/"
        '
        'txtPassportSep2
        '
        Me.txtPassportSep2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep2.AutoSize = True
        Me.txtPassportSep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep2.Location = New System.Drawing.Point(572, 48)
        Me.txtPassportSep2.Name = "txtPassportSep2"
        Me.txtPassportSep2.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep2.TabIndex = 8
        Me.txtPassportSep2.Text = "/"
        '
        'txtPassportSep3
        '
        Me.txtPassportSep3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep3.AutoSize = True
        Me.txtPassportSep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep3.Location = New System.Drawing.Point(650, 48)
        Me.txtPassportSep3.Name = "txtPassportSep3"
        Me.txtPassportSep3.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep3.TabIndex = 9
        Me.txtPassportSep3.Text = "/"
        '
        'txtPassportSep4
        '
        Me.txtPassportSep4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportSep4.AutoSize = True
        Me.txtPassportSep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep4.Location = New System.Drawing.Point(718, 48)
        Me.txtPassportSep4.Name = "txtPassportSep4"
        Me.txtPassportSep4.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep4.TabIndex = 10
        Me.txtPassportSep4.Text = "/"
        '
        'cbPasport_20
        '
        Me.cbPasport_20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPasport_20.DisplayMember = "KOD"
        Me.cbPasport_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_20.DropDownWidth = 43
        Me.cbPasport_20.Enabled = False
        Me.cbPasport_20.FormattingEnabled = True
        Me.cbPasport_20.Location = New System.Drawing.Point(669, 46)
        Me.cbPasport_20.Name = "cbPasport_20"
        Me.cbPasport_20.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_20.TabIndex = 6
        Me.cbPasport_20.ValueMember = "KOD"
        '
        'cbPasport_22
        '
        Me.cbPasport_22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbPasport_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_22.Enabled = False
        Me.cbPasport_22.FormattingEnabled = True
        Me.cbPasport_22.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cbPasport_22.Location = New System.Drawing.Point(737, 46)
        Me.cbPasport_22.Name = "cbPasport_22"
        Me.cbPasport_22.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_22.TabIndex = 7
        '
        'txtBank
        '
        Me.txtBank.AutoSize = True
        Me.txtBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtBank.Location = New System.Drawing.Point(12, 12)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(302, 16)
        Me.txtBank.TabIndex = 14
        Me.txtBank.Text = "Наименование банка, оформившего ПС"
        '
        'tbPasport_1
        '
        Me.tbPasport_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_1.HidePromptOnLeave = True
        Me.tbPasport_1.Location = New System.Drawing.Point(406, 47)
        Me.tbPasport_1.Mask = "000000>A0"
        Me.tbPasport_1.Name = "tbPasport_1"
        Me.tbPasport_1.ReadOnly = True
        Me.tbPasport_1.ResetOnPrompt = False
        Me.tbPasport_1.ResetOnSpace = False
        Me.tbPasport_1.Size = New System.Drawing.Size(81, 20)
        Me.tbPasport_1.TabIndex = 3
        Me.tbPasport_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(679, 566)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(102, 31)
        Me.bCancel.TabIndex = 16
        Me.bCancel.Text = "Закрыть"
        Me.bCancel.UseVisualStyleBackColor = True
        '
        'tbBank
        '
        Me.tbBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBank.Location = New System.Drawing.Point(329, 10)
        Me.tbBank.MaxLength = 600
        Me.tbBank.Name = "tbBank"
        Me.tbBank.ReadOnly = True
        Me.tbBank.Size = New System.Drawing.Size(451, 20)
        Me.tbBank.TabIndex = 1
        Me.tbBank.Text = "Кредитная организация ""Образец"" (АО)"
        '
        'tbPasport_2
        '
        Me.tbPasport_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_2.HidePromptOnLeave = True
        Me.tbPasport_2.Location = New System.Drawing.Point(512, 47)
        Me.tbPasport_2.Mask = "0000"
        Me.tbPasport_2.Name = "tbPasport_2"
        Me.tbPasport_2.ReadOnly = True
        Me.tbPasport_2.ResetOnPrompt = False
        Me.tbPasport_2.ResetOnSpace = False
        Me.tbPasport_2.Size = New System.Drawing.Size(53, 20)
        Me.tbPasport_2.TabIndex = 4
        Me.tbPasport_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPasport_3
        '
        Me.tbPasport_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPasport_3.AsciiOnly = True
        Me.tbPasport_3.HidePromptOnLeave = True
        Me.tbPasport_3.Location = New System.Drawing.Point(591, 47)
        Me.tbPasport_3.Mask = ">AA00"
        Me.tbPasport_3.Name = "tbPasport_3"
        Me.tbPasport_3.ReadOnly = True
        Me.tbPasport_3.ResetOnPrompt = False
        Me.tbPasport_3.ResetOnSpace = False
        Me.tbPasport_3.Size = New System.Drawing.Size(53, 20)
        Me.tbPasport_3.TabIndex = 5
        Me.tbPasport_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbDate
        '
        Me.tbDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbDate.HidePromptOnLeave = True
        Me.tbDate.Location = New System.Drawing.Point(188, 47)
        Me.tbDate.Mask = "00\/00\/0000"
        Me.tbDate.Name = "tbDate"
        Me.tbDate.ReadOnly = True
        Me.tbDate.Size = New System.Drawing.Size(122, 20)
        Me.tbDate.TabIndex = 2
        Me.tbDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gbPS
        '
        Me.gbPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS.Controls.Add(Me.txtR12345)
        Me.gbPS.Controls.Add(Me.cbR12345)
        Me.gbPS.Controls.Add(Me.tabs)
        Me.gbPS.Location = New System.Drawing.Point(16, 90)
        Me.gbPS.Name = "gbPS"
        Me.gbPS.Size = New System.Drawing.Size(764, 453)
        Me.gbPS.TabIndex = 8
        Me.gbPS.TabStop = False
        '
        'txtR12345
        '
        Me.txtR12345.AutoSize = True
        Me.txtR12345.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtR12345.Location = New System.Drawing.Point(6, 21)
        Me.txtR12345.Name = "txtR12345"
        Me.txtR12345.Size = New System.Drawing.Size(170, 13)
        Me.txtR12345.TabIndex = 30
        Me.txtR12345.Text = "Укажите раздел для просмотра"
        '
        'cbR12345
        '
        Me.cbR12345.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbR12345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbR12345.FormattingEnabled = True
        Me.cbR12345.Items.AddRange(New Object() {"ПС.  Справочная информация", "ВБК. Раздел I. Сведения из ПС", "ВБК. Раздел II. Сведения о платежах", "ВБК. Раздел III. Сведения о подтверждающих документах", "ВБК. Раздел IV. Сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ", "ВБК. Раздел V. Итоговые данные расчетов по контракту"})
        Me.cbR12345.Location = New System.Drawing.Point(223, 18)
        Me.cbR12345.Name = "cbR12345"
        Me.cbR12345.Size = New System.Drawing.Size(531, 21)
        Me.cbR12345.TabIndex = 1
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabResident)
        Me.tabs.Controls.Add(Me.tabInPart)
        Me.tabs.Controls.Add(Me.tabDogovor)
        Me.tabs.Controls.Add(Me.tabPsPerevod)
        Me.tabs.Controls.Add(Me.tabPsMod)
        Me.tabs.Controls.Add(Me.tabPasport0)
        Me.tabs.Controls.Add(Me.tabRazresh)
        Me.tabs.Controls.Add(Me.tabOplata)
        Me.tabs.Controls.Add(Me.tabSprConfirm1)
        Me.tabs.Controls.Add(Me.tabSprConfirm2)
        Me.tabs.Controls.Add(Me.tabR_IV_I)
        Me.tabs.Controls.Add(Me.tabR_IV_II)
        Me.tabs.Controls.Add(Me.tabR_V)
        Me.tabs.Controls.Add(Me.tabPS_7)
        Me.tabs.HotTrack = True
        Me.tabs.Location = New System.Drawing.Point(7, 45)
        Me.tabs.Multiline = True
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(751, 402)
        Me.tabs.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabs.TabIndex = 2
        '
        'tabResident
        '
        Me.tabResident.Controls.Add(Me.tbRegDate)
        Me.tabResident.Controls.Add(Me.txtRegDate)
        Me.tabResident.Controls.Add(Me.tbKpp)
        Me.tabResident.Controls.Add(Me.tbInn)
        Me.tabResident.Controls.Add(Me.tbRegNum)
        Me.tabResident.Controls.Add(Me.txtInnKppSep)
        Me.tabResident.Controls.Add(Me.txtInnKpp)
        Me.tabResident.Controls.Add(Me.txtRegNum)
        Me.tabResident.Controls.Add(Me.tbOfis)
        Me.tabResident.Controls.Add(Me.txtOfis)
        Me.tabResident.Controls.Add(Me.tbKorpus)
        Me.tabResident.Controls.Add(Me.txtKorpus)
        Me.tabResident.Controls.Add(Me.tbDom)
        Me.tabResident.Controls.Add(Me.txtDom)
        Me.tabResident.Controls.Add(Me.tbNPunkt)
        Me.tabResident.Controls.Add(Me.txtNPunkt)
        Me.tabResident.Controls.Add(Me.tbUlica)
        Me.tabResident.Controls.Add(Me.txtUlica)
        Me.tabResident.Controls.Add(Me.tbGorod)
        Me.tabResident.Controls.Add(Me.txtGorod)
        Me.tabResident.Controls.Add(Me.tbRajon)
        Me.tabResident.Controls.Add(Me.txtRajon)
        Me.tabResident.Controls.Add(Me.tbSubject)
        Me.tabResident.Controls.Add(Me.txtSubject)
        Me.tabResident.Controls.Add(Me.tbResident)
        Me.tabResident.Controls.Add(Me.txtResident)
        Me.tabResident.Location = New System.Drawing.Point(4, 94)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident.Size = New System.Drawing.Size(743, 304)
        Me.tabResident.TabIndex = 0
        Me.tabResident.Text = "1. Сведения о резиденте"
        Me.tabResident.UseVisualStyleBackColor = True
        '
        'tbRegDate
        '
        Me.tbRegDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbRegDate.HidePromptOnLeave = True
        Me.tbRegDate.Location = New System.Drawing.Point(522, 169)
        Me.tbRegDate.Mask = "00\/00\/0000"
        Me.tbRegDate.Name = "tbRegDate"
        Me.tbRegDate.ReadOnly = True
        Me.tbRegDate.Size = New System.Drawing.Size(97, 20)
        Me.tbRegDate.TabIndex = 32
        Me.tbRegDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRegDate
        '
        Me.txtRegDate.AutoSize = True
        Me.txtRegDate.Location = New System.Drawing.Point(286, 172)
        Me.txtRegDate.Name = "txtRegDate"
        Me.txtRegDate.Size = New System.Drawing.Size(193, 13)
        Me.txtRegDate.TabIndex = 34
        Me.txtRegDate.Text = "Дата внесения записи в гос. реестр"
        '
        'tbKpp
        '
        Me.tbKpp.HidePromptOnLeave = True
        Me.tbKpp.Location = New System.Drawing.Point(259, 195)
        Me.tbKpp.Name = "tbKpp"
        Me.tbKpp.ReadOnly = True
        Me.tbKpp.Size = New System.Drawing.Size(101, 20)
        Me.tbKpp.TabIndex = 34
        '
        'tbInn
        '
        Me.tbInn.HidePromptOnLeave = True
        Me.tbInn.Location = New System.Drawing.Point(114, 195)
        Me.tbInn.Name = "tbInn"
        Me.tbInn.ReadOnly = True
        Me.tbInn.Size = New System.Drawing.Size(120, 20)
        Me.tbInn.TabIndex = 33
        '
        'tbRegNum
        '
        Me.tbRegNum.HidePromptOnLeave = True
        Me.tbRegNum.Location = New System.Drawing.Point(114, 169)
        Me.tbRegNum.Name = "tbRegNum"
        Me.tbRegNum.ReadOnly = True
        Me.tbRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tbRegNum.TabIndex = 31
        '
        'txtInnKppSep
        '
        Me.txtInnKppSep.AutoSize = True
        Me.txtInnKppSep.Location = New System.Drawing.Point(241, 198)
        Me.txtInnKppSep.Name = "txtInnKppSep"
        Me.txtInnKppSep.Size = New System.Drawing.Size(12, 13)
        Me.txtInnKppSep.TabIndex = 23
        Me.txtInnKppSep.Text = "/"
        '
        'txtInnKpp
        '
        Me.txtInnKpp.AutoSize = True
        Me.txtInnKpp.Location = New System.Drawing.Point(6, 198)
        Me.txtInnKpp.Name = "txtInnKpp"
        Me.txtInnKpp.Size = New System.Drawing.Size(65, 13)
        Me.txtInnKpp.TabIndex = 21
        Me.txtInnKpp.Text = "ИНН / КПП"
        '
        'txtRegNum
        '
        Me.txtRegNum.AutoSize = True
        Me.txtRegNum.Location = New System.Drawing.Point(6, 172)
        Me.txtRegNum.Name = "txtRegNum"
        Me.txtRegNum.Size = New System.Drawing.Size(36, 13)
        Me.txtRegNum.TabIndex = 18
        Me.txtRegNum.Text = "ОГРН"
        '
        'tbOfis
        '
        Me.tbOfis.Location = New System.Drawing.Point(634, 129)
        Me.tbOfis.MaxLength = 100
        Me.tbOfis.Name = "tbOfis"
        Me.tbOfis.ReadOnly = True
        Me.tbOfis.Size = New System.Drawing.Size(95, 20)
        Me.tbOfis.TabIndex = 17
        '
        'txtOfis
        '
        Me.txtOfis.AutoSize = True
        Me.txtOfis.Location = New System.Drawing.Point(537, 132)
        Me.txtOfis.Name = "txtOfis"
        Me.txtOfis.Size = New System.Drawing.Size(91, 13)
        Me.txtOfis.TabIndex = 16
        Me.txtOfis.Text = "Офис (квартира)"
        '
        'tbKorpus
        '
        Me.tbKorpus.Location = New System.Drawing.Point(391, 129)
        Me.tbKorpus.MaxLength = 100
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.ReadOnly = True
        Me.tbKorpus.Size = New System.Drawing.Size(95, 20)
        Me.tbKorpus.TabIndex = 15
        '
        'txtKorpus
        '
        Me.txtKorpus.AutoSize = True
        Me.txtKorpus.Location = New System.Drawing.Point(286, 132)
        Me.txtKorpus.Name = "txtKorpus"
        Me.txtKorpus.Size = New System.Drawing.Size(99, 13)
        Me.txtKorpus.TabIndex = 14
        Me.txtKorpus.Text = "Корпус (строение)"
        '
        'tbDom
        '
        Me.tbDom.Location = New System.Drawing.Point(139, 129)
        Me.tbDom.MaxLength = 100
        Me.tbDom.Name = "tbDom"
        Me.tbDom.ReadOnly = True
        Me.tbDom.Size = New System.Drawing.Size(95, 20)
        Me.tbDom.TabIndex = 14
        '
        'txtDom
        '
        Me.txtDom.AutoSize = True
        Me.txtDom.Location = New System.Drawing.Point(6, 132)
        Me.txtDom.Name = "txtDom"
        Me.txtDom.Size = New System.Drawing.Size(127, 13)
        Me.txtDom.TabIndex = 12
        Me.txtDom.Text = "Номер дома (владение)"
        '
        'tbNPunkt
        '
        Me.tbNPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNPunkt.Location = New System.Drawing.Point(522, 77)
        Me.tbNPunkt.MaxLength = 100
        Me.tbNPunkt.Name = "tbNPunkt"
        Me.tbNPunkt.ReadOnly = True
        Me.tbNPunkt.Size = New System.Drawing.Size(207, 20)
        Me.tbNPunkt.TabIndex = 11
        '
        'txtNPunkt
        '
        Me.txtNPunkt.AutoSize = True
        Me.txtNPunkt.Location = New System.Drawing.Point(388, 80)
        Me.txtNPunkt.Name = "txtNPunkt"
        Me.txtNPunkt.Size = New System.Drawing.Size(102, 13)
        Me.txtNPunkt.TabIndex = 10
        Me.txtNPunkt.Text = "Населенный пункт"
        '
        'tbUlica
        '
        Me.tbUlica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUlica.Location = New System.Drawing.Point(114, 103)
        Me.tbUlica.MaxLength = 500
        Me.tbUlica.Name = "tbUlica"
        Me.tbUlica.ReadOnly = True
        Me.tbUlica.Size = New System.Drawing.Size(615, 20)
        Me.tbUlica.TabIndex = 13
        '
        'txtUlica
        '
        Me.txtUlica.AutoSize = True
        Me.txtUlica.Location = New System.Drawing.Point(6, 106)
        Me.txtUlica.Name = "txtUlica"
        Me.txtUlica.Size = New System.Drawing.Size(39, 13)
        Me.txtUlica.TabIndex = 8
        Me.txtUlica.Text = "Улица"
        '
        'tbGorod
        '
        Me.tbGorod.Location = New System.Drawing.Point(114, 77)
        Me.tbGorod.MaxLength = 100
        Me.tbGorod.Name = "tbGorod"
        Me.tbGorod.ReadOnly = True
        Me.tbGorod.Size = New System.Drawing.Size(246, 20)
        Me.tbGorod.TabIndex = 7
        '
        'txtGorod
        '
        Me.txtGorod.AutoSize = True
        Me.txtGorod.Location = New System.Drawing.Point(6, 80)
        Me.txtGorod.Name = "txtGorod"
        Me.txtGorod.Size = New System.Drawing.Size(37, 13)
        Me.txtGorod.TabIndex = 6
        Me.txtGorod.Text = "Город"
        '
        'tbRajon
        '
        Me.tbRajon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRajon.Location = New System.Drawing.Point(522, 51)
        Me.tbRajon.MaxLength = 100
        Me.tbRajon.Name = "tbRajon"
        Me.tbRajon.ReadOnly = True
        Me.tbRajon.Size = New System.Drawing.Size(207, 20)
        Me.tbRajon.TabIndex = 5
        '
        'txtRajon
        '
        Me.txtRajon.AutoSize = True
        Me.txtRajon.Location = New System.Drawing.Point(388, 54)
        Me.txtRajon.Name = "txtRajon"
        Me.txtRajon.Size = New System.Drawing.Size(38, 13)
        Me.txtRajon.TabIndex = 4
        Me.txtRajon.Text = "Район"
        '
        'tbSubject
        '
        Me.tbSubject.Location = New System.Drawing.Point(114, 51)
        Me.tbSubject.MaxLength = 100
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.ReadOnly = True
        Me.tbSubject.Size = New System.Drawing.Size(246, 20)
        Me.tbSubject.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.AutoSize = True
        Me.txtSubject.Location = New System.Drawing.Point(6, 54)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(70, 13)
        Me.txtSubject.TabIndex = 2
        Me.txtSubject.Text = "Субъект РФ"
        '
        'tbResident
        '
        Me.tbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbResident.Location = New System.Drawing.Point(114, 11)
        Me.tbResident.MaxLength = 600
        Me.tbResident.Name = "tbResident"
        Me.tbResident.ReadOnly = True
        Me.tbResident.Size = New System.Drawing.Size(615, 20)
        Me.tbResident.TabIndex = 1
        '
        'txtResident
        '
        Me.txtResident.AutoSize = True
        Me.txtResident.Location = New System.Drawing.Point(6, 14)
        Me.txtResident.Name = "txtResident"
        Me.txtResident.Size = New System.Drawing.Size(83, 13)
        Me.txtResident.TabIndex = 0
        Me.txtResident.Text = "Наименование"
        '
        'tabInPart
        '
        Me.tabInPart.Controls.Add(Me.gvIN_PART)
        Me.tabInPart.Controls.Add(Me.gbMainInPart)
        Me.tabInPart.Location = New System.Drawing.Point(4, 94)
        Me.tabInPart.Name = "tabInPart"
        Me.tabInPart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInPart.Size = New System.Drawing.Size(743, 304)
        Me.tabInPart.TabIndex = 1
        Me.tabInPart.Text = "2. Реквизиты нерезидента (нерезидентов)"
        Me.tabInPart.UseVisualStyleBackColor = True
        '
        'gvIN_PART
        '
        Me.gvIN_PART.AllowUserToAddRows = False
        Me.gvIN_PART.AllowUserToDeleteRows = False
        Me.gvIN_PART.AllowUserToOrderColumns = True
        Me.gvIN_PART.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.LightGray
        Me.gvIN_PART.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gvIN_PART.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvIN_PART.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gvIN_PART.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvIN_PART.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_IN_PART_ID, Me.D101, Me.D102, Me.D103, Me.PARTNER_ID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvIN_PART.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvIN_PART.Legend = Nothing
        Me.gvIN_PART.Location = New System.Drawing.Point(7, 149)
        Me.gvIN_PART.Name = "gvIN_PART"
        Me.gvIN_PART.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvIN_PART.RowHeadersWidth = 50
        Me.gvIN_PART.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvIN_PART.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvIN_PART.RowsNumbering = True
        Me.gvIN_PART.RowTemplate.Height = 19
        Me.gvIN_PART.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvIN_PART.Size = New System.Drawing.Size(730, 243)
        Me.gvIN_PART.TabIndex = 0
        '
        'XML_VBK_IN_PART_ID
        '
        Me.XML_VBK_IN_PART_ID.AllowUserToSee = False
        Me.XML_VBK_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_IN_PART_ID.DataPropertyName = "XML_VBK_IN_PART_ID"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle13
        Me.XML_VBK_IN_PART_ID.HeaderText = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.IsPrimaryKey = True
        Me.XML_VBK_IN_PART_ID.Name = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.ReadOnly = True
        Me.XML_VBK_IN_PART_ID.Visible = False
        Me.XML_VBK_IN_PART_ID.Width = 168
        '
        'D101
        '
        Me.D101.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D101.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D101.DataPropertyName = "D101"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.DefaultCellStyle = DataGridViewCellStyle14
        Me.D101.FillWeight = 358.0!
        Me.D101.HeaderText = "Наименование"
        Me.D101.Name = "D101"
        Me.D101.ReadOnly = True
        Me.D101.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D102
        '
        Me.D102.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D102.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D102.DataPropertyName = "D102"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.DefaultCellStyle = DataGridViewCellStyle15
        Me.D102.FillWeight = 214.0!
        Me.D102.HeaderText = "Наименование страны"
        Me.D102.Name = "D102"
        Me.D102.ReadOnly = True
        Me.D102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D103
        '
        Me.D103.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D103.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D103.DataPropertyName = "D103"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.DefaultCellStyle = DataGridViewCellStyle6
        Me.D103.FillWeight = 72.0!
        Me.D103.HeaderText = "Код страны"
        Me.D103.Name = "D103"
        Me.D103.ReadOnly = True
        Me.D103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PARTNER_ID.Visible = False
        Me.PARTNER_ID.Width = 111
        '
        'gbMainInPart
        '
        Me.gbMainInPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMainInPart.Controls.Add(Me.txtD103)
        Me.gbMainInPart.Controls.Add(Me.txtD102)
        Me.gbMainInPart.Controls.Add(Me.txtD101)
        Me.gbMainInPart.Controls.Add(Me.txtD101_DESC)
        Me.gbMainInPart.Controls.Add(Me.txtD103_DESC)
        Me.gbMainInPart.Controls.Add(Me.txtD102_DESC)
        Me.gbMainInPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbMainInPart.Location = New System.Drawing.Point(7, 20)
        Me.gbMainInPart.Name = "gbMainInPart"
        Me.gbMainInPart.Size = New System.Drawing.Size(730, 109)
        Me.gbMainInPart.TabIndex = 0
        Me.gbMainInPart.TabStop = False
        Me.gbMainInPart.Text = "Основной (первый) нерезидент"
        '
        'txtD103
        '
        Me.txtD103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD103.Location = New System.Drawing.Point(142, 77)
        Me.txtD103.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD103.Name = "txtD103"
        Me.txtD103.Size = New System.Drawing.Size(585, 13)
        Me.txtD103.TabIndex = 31
        Me.txtD103.Text = "Код страны"
        '
        'txtD102
        '
        Me.txtD102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD102.Location = New System.Drawing.Point(142, 51)
        Me.txtD102.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD102.Name = "txtD102"
        Me.txtD102.Size = New System.Drawing.Size(585, 13)
        Me.txtD102.TabIndex = 30
        Me.txtD102.Text = "Наименование страны"
        '
        'txtD101
        '
        Me.txtD101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD101.Location = New System.Drawing.Point(142, 25)
        Me.txtD101.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD101.Name = "txtD101"
        Me.txtD101.Size = New System.Drawing.Size(585, 13)
        Me.txtD101.TabIndex = 29
        Me.txtD101.Text = "Наименование"
        '
        'txtD101_DESC
        '
        Me.txtD101_DESC.AutoSize = True
        Me.txtD101_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101_DESC.Location = New System.Drawing.Point(6, 25)
        Me.txtD101_DESC.Name = "txtD101_DESC"
        Me.txtD101_DESC.Size = New System.Drawing.Size(83, 13)
        Me.txtD101_DESC.TabIndex = 6
        Me.txtD101_DESC.Text = "Наименование"
        '
        'txtD103_DESC
        '
        Me.txtD103_DESC.AutoSize = True
        Me.txtD103_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103_DESC.Location = New System.Drawing.Point(6, 77)
        Me.txtD103_DESC.Name = "txtD103_DESC"
        Me.txtD103_DESC.Size = New System.Drawing.Size(66, 13)
        Me.txtD103_DESC.TabIndex = 4
        Me.txtD103_DESC.Text = "Код страны"
        '
        'txtD102_DESC
        '
        Me.txtD102_DESC.AutoSize = True
        Me.txtD102_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD102_DESC.Location = New System.Drawing.Point(6, 51)
        Me.txtD102_DESC.Name = "txtD102_DESC"
        Me.txtD102_DESC.Size = New System.Drawing.Size(123, 13)
        Me.txtD102_DESC.TabIndex = 1
        Me.txtD102_DESC.Text = "Наименование страны"
        '
        'tabDogovor
        '
        Me.tabDogovor.Controls.Add(Me.cbD107)
        Me.tabDogovor.Controls.Add(Me.tbD109)
        Me.tabDogovor.Controls.Add(Me.tbD105)
        Me.tabDogovor.Controls.Add(Me.txtD106)
        Me.tabDogovor.Controls.Add(Me.txtD109)
        Me.tabDogovor.Controls.Add(Me.tbD108)
        Me.tabDogovor.Controls.Add(Me.txtD108)
        Me.tabDogovor.Controls.Add(Me.txtD107)
        Me.tabDogovor.Controls.Add(Me.txtD105)
        Me.tabDogovor.Controls.Add(Me.tbD104)
        Me.tabDogovor.Controls.Add(Me.txtD104)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 94)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDogovor.Size = New System.Drawing.Size(743, 304)
        Me.tabDogovor.TabIndex = 2
        Me.tabDogovor.Text = "3. Общие сведения о контракте"
        Me.tabDogovor.UseVisualStyleBackColor = True
        '
        'cbD107
        '
        Me.cbD107.Enabled = False
        Me.cbD107.Location = New System.Drawing.Point(108, 66)
        Me.cbD107.MaxLength = 6
        Me.cbD107.Name = "cbD107"
        Me.cbD107.Size = New System.Drawing.Size(97, 21)
        Me.cbD107.TabIndex = 4
        '
        'tbD109
        '
        Me.tbD109.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD109.HidePromptOnLeave = True
        Me.tbD109.Location = New System.Drawing.Point(316, 136)
        Me.tbD109.Mask = "00\/00\/0000"
        Me.tbD109.Name = "tbD109"
        Me.tbD109.ReadOnly = True
        Me.tbD109.Size = New System.Drawing.Size(97, 20)
        Me.tbD109.TabIndex = 6
        Me.tbD109.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbD105
        '
        Me.tbD105.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD105.HidePromptOnLeave = True
        Me.tbD105.Location = New System.Drawing.Point(522, 31)
        Me.tbD105.Mask = "00\/00\/0000"
        Me.tbD105.Name = "tbD105"
        Me.tbD105.ReadOnly = True
        Me.tbD105.Size = New System.Drawing.Size(97, 20)
        Me.tbD105.TabIndex = 3
        Me.tbD105.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtD106
        '
        Me.txtD106.AutoSize = True
        Me.txtD106.Location = New System.Drawing.Point(220, 69)
        Me.txtD106.Name = "txtD106"
        Me.txtD106.Size = New System.Drawing.Size(125, 13)
        Me.txtD106.TabIndex = 19
        Me.txtD106.Text = "Наименование валюты"
        '
        'txtD109
        '
        Me.txtD109.AutoSize = True
        Me.txtD109.Location = New System.Drawing.Point(7, 139)
        Me.txtD109.Name = "txtD109"
        Me.txtD109.Size = New System.Drawing.Size(303, 13)
        Me.txtD109.TabIndex = 14
        Me.txtD109.Text = "Дата завершения исполнения обязательств по контракту"
        '
        'tbD108
        '
        Me.tbD108.Location = New System.Drawing.Point(108, 101)
        Me.tbD108.MaxLength = 34
        Me.tbD108.Name = "tbD108"
        Me.tbD108.ReadOnly = True
        Me.tbD108.Size = New System.Drawing.Size(161, 20)
        Me.tbD108.TabIndex = 5
        '
        'txtD108
        '
        Me.txtD108.AutoSize = True
        Me.txtD108.Location = New System.Drawing.Point(7, 104)
        Me.txtD108.Name = "txtD108"
        Me.txtD108.Size = New System.Drawing.Size(96, 13)
        Me.txtD108.TabIndex = 12
        Me.txtD108.Text = "Сумма контракта"
        '
        'txtD107
        '
        Me.txtD107.AutoSize = True
        Me.txtD107.Location = New System.Drawing.Point(7, 69)
        Me.txtD107.Name = "txtD107"
        Me.txtD107.Size = New System.Drawing.Size(68, 13)
        Me.txtD107.TabIndex = 10
        Me.txtD107.Text = "Код валюты"
        '
        'txtD105
        '
        Me.txtD105.AutoSize = True
        Me.txtD105.Location = New System.Drawing.Point(483, 34)
        Me.txtD105.Name = "txtD105"
        Me.txtD105.Size = New System.Drawing.Size(33, 13)
        Me.txtD105.TabIndex = 5
        Me.txtD105.Text = "Дата"
        '
        'tbD104
        '
        Me.tbD104.Location = New System.Drawing.Point(108, 31)
        Me.tbD104.MaxLength = 200
        Me.tbD104.Name = "tbD104"
        Me.tbD104.ReadOnly = True
        Me.tbD104.Size = New System.Drawing.Size(305, 20)
        Me.tbD104.TabIndex = 2
        '
        'txtD104
        '
        Me.txtD104.AutoSize = True
        Me.txtD104.Location = New System.Drawing.Point(7, 34)
        Me.txtD104.Name = "txtD104"
        Me.txtD104.Size = New System.Drawing.Size(41, 13)
        Me.txtD104.TabIndex = 1
        Me.txtD104.Text = "Номер"
        '
        'tabPsPerevod
        '
        Me.tabPsPerevod.Controls.Add(Me.gvPS_PEREVOD)
        Me.tabPsPerevod.Location = New System.Drawing.Point(4, 94)
        Me.tabPsPerevod.Name = "tabPsPerevod"
        Me.tabPsPerevod.Size = New System.Drawing.Size(743, 304)
        Me.tabPsPerevod.TabIndex = 3
        Me.tabPsPerevod.Text = "4. Сведения об оформлении, o переводе и закрытии ПС"
        Me.tabPsPerevod.UseVisualStyleBackColor = True
        '
        'gvPS_PEREVOD
        '
        Me.gvPS_PEREVOD.AllowUserToAddRows = False
        Me.gvPS_PEREVOD.AllowUserToDeleteRows = False
        Me.gvPS_PEREVOD.AllowUserToOrderColumns = True
        Me.gvPS_PEREVOD.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_PEREVOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.gvPS_PEREVOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvPS_PEREVOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_PEREVOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.gvPS_PEREVOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_PEREVOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_PEREVOD_ID, Me.D111, Me.D112, Me.D113, Me.D114})
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
