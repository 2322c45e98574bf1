Partial Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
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
        Me.bSave = New System.Windows.Forms.Button()
        Me.bCancel = New System.Windows.Forms.Button()
        Me.tbBank = New System.Windows.Forms.TextBox()
        Me.bAccept = New System.Windows.Forms.Button()
        Me.bCheck = New System.Windows.Forms.Button()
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
        Me.flowSearchExistsPartners = New System.Windows.Forms.FlowLayoutPanel()
        Me.bAdd_InPart = New System.Windows.Forms.Button()
        Me.bEdit_InPart = New System.Windows.Forms.Button()
        Me.bRemove_InPart = New System.Windows.Forms.Button()
        Me.bUp_InPart = New System.Windows.Forms.Button()
        Me.bDown_InPart = New System.Windows.Forms.Button()
        Me.gvIN_PART = New BCCAS.Data.GridView()
        Me.XML_VBK_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D101 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D102 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D103 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_AFFILIATED = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.bEdit_PsPerevod = New System.Windows.Forms.Button()
        Me.bDown_PsPerevod = New System.Windows.Forms.Button()
        Me.bUp_PsPerevod = New System.Windows.Forms.Button()
        Me.bRemove_PsPerevod = New System.Windows.Forms.Button()
        Me.bAdd_PsPerevod = New System.Windows.Forms.Button()
        Me.gvPS_PEREVOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D111 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D112 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D113 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D114 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPsMod = New System.Windows.Forms.TabPage()
        Me.bEdit_PsMod = New System.Windows.Forms.Button()
        Me.bRemove_PsMod = New System.Windows.Forms.Button()
        Me.bAdd_PsMod = New System.Windows.Forms.Button()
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
        Me.tbPrk85 = New System.Windows.Forms.TextBox()
        Me.txtPrk95 = New System.Windows.Forms.Label()
        Me.tbPeriodPl = New System.Windows.Forms.MaskedTextBox()
        Me.txtPeriodPl = New System.Windows.Forms.Label()
        Me.tabP_Resident = New System.Windows.Forms.TabPage()
        Me.tbP_CodeCountry = New System.Windows.Forms.TextBox()
        Me.txtP_CodeCountry = New System.Windows.Forms.Label()
        Me.txtP_DocumentDate = New System.Windows.Forms.Label()
        Me.txtP_DocumentNumber = New System.Windows.Forms.Label()
        Me.tbPriznak_L = New System.Windows.Forms.TextBox()
        Me.txtPriznak_L = New System.Windows.Forms.Label()
        Me.tbP_DocumentDate = New System.Windows.Forms.MaskedTextBox()
        Me.tbP_DocumentNumber = New System.Windows.Forms.TextBox()
        Me.txtP_Document = New System.Windows.Forms.Label()
        Me.tbP_RegDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbP_Kpp = New System.Windows.Forms.MaskedTextBox()
        Me.tbP_Inn = New System.Windows.Forms.MaskedTextBox()
        Me.tbP_RegNum = New System.Windows.Forms.MaskedTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbP_Ofis = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbP_Korpus = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbP_Dom = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbP_NPunkt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbP_Ulica = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbP_Gorod = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbP_Rajon = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbP_Subject = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbP_Resident = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tabPsThirdParty = New System.Windows.Forms.TabPage()
        Me.gvThirdParty = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_THIRD_PARTY_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_THIRD_PARTY_INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_THIRD_PARTY_KODS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabOplata = New System.Windows.Forms.TabPage()
        Me.gvOPLATA = New BCCAS.Data.GridView()
        Me.tabSprConfirm1 = New System.Windows.Forms.TabPage()
        Me.gvPD_III_I = New BCCAS.Data.GridView()
        Me.D301 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D302 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D303 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D304 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F304 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D305 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D306 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D307 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D308 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D309 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D310 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D311 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D312 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D398 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM1_PR_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM1_SUM1_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM1_SUM1_N_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM1_SUM2_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM1_SUM2_N_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.SPR_CONFIRM2_PR_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM2_SUM1_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM2_SUM1_N_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM2_SUM2_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM2_SUM2_N_265FZ = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.D499 = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.tbKBDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.cbKBPr1 = New System.Windows.Forms.ComboBox()
        Me.txtPS7_KB1 = New System.Windows.Forms.Label()
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.D201 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D202 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D203 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F203 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D204 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F204 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D205 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D206 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D207 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D208 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D209 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D210 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D211 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D212 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F212 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.F213 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F214 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D213 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D298 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D214 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_FIXPL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_OPLATA_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.gbPS.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.tabInPart.SuspendLayout()
        Me.flowSearchExistsPartners.SuspendLayout()
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMainInPart.SuspendLayout()
        Me.tabDogovor.SuspendLayout()
        Me.tabPsPerevod.SuspendLayout()
        CType(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsMod.SuspendLayout()
        CType(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPasport0.SuspendLayout()
        Me.tabRazresh.SuspendLayout()
        Me.tabP_Resident.SuspendLayout()
        Me.tabPsThirdParty.SuspendLayout()
        CType(Me.gvThirdParty, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtDate.Location = New System.Drawing.Point(12, 38)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(206, 44)
        Me.txtDate.TabIndex = 0
        Me.txtDate.Text = "Уникальный номер контракта"
        '
        'txtPassportN
        '
        Me.txtPassportN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassportN.AutoSize = True
        Me.txtPassportN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportN.Location = New System.Drawing.Point(648, 46)
        Me.txtPassportN.Name = "txtPassportN"
        Me.txtPassportN.Size = New System.Drawing.Size(25, 16)
        Me.txtPassportN.TabIndex = 4
        Me.txtPassportN.Text = "от"
        '
        'txtPassportSep1
        '
        Me.txtPassportSep1.AutoSize = True
        Me.txtPassportSep1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep1.Location = New System.Drawing.Point(326, 45)
        Me.txtPassportSep1.Name = "txtPassportSep1"
        Me.txtPassportSep1.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep1.TabIndex = 6
        Me.txtPassportSep1.Text = "/"
        '
        'txtPassportSep2
        '
        Me.txtPassportSep2.AutoSize = True
        Me.txtPassportSep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep2.Location = New System.Drawing.Point(405, 45)
        Me.txtPassportSep2.Name = "txtPassportSep2"
        Me.txtPassportSep2.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep2.TabIndex = 8
        Me.txtPassportSep2.Text = "/"
        '
        'txtPassportSep3
        '
        Me.txtPassportSep3.AutoSize = True
        Me.txtPassportSep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep3.Location = New System.Drawing.Point(483, 45)
        Me.txtPassportSep3.Name = "txtPassportSep3"
        Me.txtPassportSep3.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep3.TabIndex = 9
        Me.txtPassportSep3.Text = "/"
        '
        'txtPassportSep4
        '
        Me.txtPassportSep4.AutoSize = True
        Me.txtPassportSep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtPassportSep4.Location = New System.Drawing.Point(551, 45)
        Me.txtPassportSep4.Name = "txtPassportSep4"
        Me.txtPassportSep4.Size = New System.Drawing.Size(13, 16)
        Me.txtPassportSep4.TabIndex = 10
        Me.txtPassportSep4.Text = "/"
        '
        'cbPasport_20
        '
        Me.cbPasport_20.DisplayMember = "KOD"
        Me.cbPasport_20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_20.DropDownWidth = 43
        Me.cbPasport_20.FormattingEnabled = True
        Me.cbPasport_20.Location = New System.Drawing.Point(502, 43)
        Me.cbPasport_20.Name = "cbPasport_20"
        Me.cbPasport_20.Size = New System.Drawing.Size(43, 21)
        Me.cbPasport_20.TabIndex = 6
        Me.cbPasport_20.ValueMember = "KOD"
        '
        'cbPasport_22
        '
        Me.cbPasport_22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPasport_22.FormattingEnabled = True
        Me.cbPasport_22.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cbPasport_22.Location = New System.Drawing.Point(570, 43)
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
        Me.txtBank.Size = New System.Drawing.Size(190, 16)
        Me.txtBank.TabIndex = 14
        Me.txtBank.Text = "Наименование банка УК"
        '
        'tbPasport_1
        '
        Me.tbPasport_1.HidePromptOnLeave = True
        Me.tbPasport_1.Location = New System.Drawing.Point(239, 44)
        Me.tbPasport_1.Mask = "000000>A0"
        Me.tbPasport_1.Name = "tbPasport_1"
        Me.tbPasport_1.ResetOnPrompt = False
        Me.tbPasport_1.ResetOnSpace = False
        Me.tbPasport_1.Size = New System.Drawing.Size(81, 20)
        Me.tbPasport_1.TabIndex = 3
        Me.tbPasport_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bSave
        '
        Me.bSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bSave.Location = New System.Drawing.Point(571, 566)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(102, 31)
        Me.bSave.TabIndex = 15
        Me.bSave.Text = "Сохранить"
        Me.bSave.UseVisualStyleBackColor = True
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
        Me.tbBank.Location = New System.Drawing.Point(239, 10)
        Me.tbBank.MaxLength = 600
        Me.tbBank.Name = "tbBank"
        Me.tbBank.Size = New System.Drawing.Size(541, 20)
        Me.tbBank.TabIndex = 1
        Me.tbBank.Text = "Коммерческий банк ""Пример"" (ЗАО)"
        '
        'bAccept
        '
        Me.bAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bAccept.Location = New System.Drawing.Point(15, 566)
        Me.bAccept.Name = "bAccept"
        Me.bAccept.Size = New System.Drawing.Size(245, 31)
        Me.bAccept.TabIndex = 13
        Me.bAccept.Text = "Принять контракт на обслуживание"
        Me.bAccept.UseVisualStyleBackColor = True
        '
        'bCheck
        '
        Me.bCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCheck.Location = New System.Drawing.Point(271, 566)
        Me.bCheck.Name = "bCheck"
        Me.bCheck.Size = New System.Drawing.Size(121, 31)
        Me.bCheck.TabIndex = 14
        Me.bCheck.Text = "Проверить"
        Me.bCheck.UseVisualStyleBackColor = True
        Me.bCheck.Visible = False
        '
        'tbPasport_2
        '
        Me.tbPasport_2.HidePromptOnLeave = True
        Me.tbPasport_2.Location = New System.Drawing.Point(345, 44)
        Me.tbPasport_2.Mask = "0000"
        Me.tbPasport_2.Name = "tbPasport_2"
        Me.tbPasport_2.ResetOnPrompt = False
        Me.tbPasport_2.ResetOnSpace = False
        Me.tbPasport_2.Size = New System.Drawing.Size(53, 20)
        Me.tbPasport_2.TabIndex = 4
        Me.tbPasport_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbPasport_3
        '
        Me.tbPasport_3.AsciiOnly = True
        Me.tbPasport_3.HidePromptOnLeave = True
        Me.tbPasport_3.Location = New System.Drawing.Point(424, 44)
        Me.tbPasport_3.Mask = ">AA00"
        Me.tbPasport_3.Name = "tbPasport_3"
        Me.tbPasport_3.ResetOnPrompt = False
        Me.tbPasport_3.ResetOnSpace = False
        Me.tbPasport_3.Size = New System.Drawing.Size(53, 20)
        Me.tbPasport_3.TabIndex = 5
        Me.tbPasport_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbDate
        '
        Me.tbDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbDate.HidePromptOnLeave = True
        Me.tbDate.Location = New System.Drawing.Point(689, 44)
        Me.tbDate.Mask = "00\/00\/0000"
        Me.tbDate.Name = "tbDate"
        Me.tbDate.Size = New System.Drawing.Size(90, 20)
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
        Me.cbR12345.Items.AddRange(New Object() {"Справочная информация", "ВБК. Раздел I.   Учетная информация", "ВБК. Раздел II.  Сведения о платежах", "ВБК. Раздел III. Сведения о подтверждающих документах", "ВБК. Раздел IV. Сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ", "ВБК. Раздел V.  Итоговые данные расчетов по контракту"})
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
        Me.tabs.Controls.Add(Me.tabP_Resident)
        Me.tabs.Controls.Add(Me.tabPsThirdParty)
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
        Me.tabResident.Location = New System.Drawing.Point(4, 112)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident.Size = New System.Drawing.Size(743, 286)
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
        Me.tbKpp.Size = New System.Drawing.Size(101, 20)
        Me.tbKpp.TabIndex = 34
        '
        'tbInn
        '
        Me.tbInn.HidePromptOnLeave = True
        Me.tbInn.Location = New System.Drawing.Point(114, 195)
        Me.tbInn.Name = "tbInn"
        Me.tbInn.Size = New System.Drawing.Size(120, 20)
        Me.tbInn.TabIndex = 33
        '
        'tbRegNum
        '
        Me.tbRegNum.HidePromptOnLeave = True
        Me.tbRegNum.Location = New System.Drawing.Point(114, 169)
        Me.tbRegNum.Name = "tbRegNum"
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
        Me.tbOfis.MaxLength = 200
        Me.tbOfis.Name = "tbOfis"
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
        Me.tbKorpus.MaxLength = 200
        Me.tbKorpus.Name = "tbKorpus"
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
        Me.tbDom.MaxLength = 200
        Me.tbDom.Name = "tbDom"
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
        Me.tbNPunkt.MaxLength = 500
        Me.tbNPunkt.Name = "tbNPunkt"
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
        Me.tbGorod.MaxLength = 500
        Me.tbGorod.Name = "tbGorod"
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
        Me.tbRajon.MaxLength = 500
        Me.tbRajon.Name = "tbRajon"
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
        Me.tbSubject.MaxLength = 500
        Me.tbSubject.Name = "tbSubject"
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
        Me.tabInPart.Controls.Add(Me.flowSearchExistsPartners)
        Me.tabInPart.Controls.Add(Me.gvIN_PART)
        Me.tabInPart.Controls.Add(Me.gbMainInPart)
        Me.tabInPart.Location = New System.Drawing.Point(4, 112)
        Me.tabInPart.Name = "tabInPart"
        Me.tabInPart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInPart.Size = New System.Drawing.Size(743, 286)
        Me.tabInPart.TabIndex = 1
        Me.tabInPart.Text = "2. Реквизиты нерезидента (нерезидентов)"
        Me.tabInPart.UseVisualStyleBackColor = True
        '
        'flowSearchExistsPartners
        '
        Me.flowSearchExistsPartners.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flowSearchExistsPartners.AutoSize = True
        Me.flowSearchExistsPartners.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowSearchExistsPartners.Controls.Add(Me.bAdd_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bEdit_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bRemove_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bUp_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bDown_InPart)
        Me.flowSearchExistsPartners.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowSearchExistsPartners.Location = New System.Drawing.Point(704, 149)
        Me.flowSearchExistsPartners.Name = "flowSearchExistsPartners"
        Me.flowSearchExistsPartners.Size = New System.Drawing.Size(32, 145)
        Me.flowSearchExistsPartners.TabIndex = 9
        '
        'bAdd_InPart
        '
        Me.bAdd_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd_InPart.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_InPart.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_InPart.Location = New System.Drawing.Point(0, 0)
        Me.bAdd_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bAdd_InPart.Name = "bAdd_InPart"
        Me.bAdd_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_InPart.TabIndex = 3
        Me.toolTip.SetToolTip(Me.bAdd_InPart, "Добавление сведений о нерезиденте")
        Me.bAdd_InPart.UseVisualStyleBackColor = False
        '
        'bEdit_InPart
        '
        Me.bEdit_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit_InPart.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_InPart.Enabled = False
        Me.bEdit_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit_InPart.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit_InPart.Location = New System.Drawing.Point(0, 29)
        Me.bEdit_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bEdit_InPart.Name = "bEdit_InPart"
        Me.bEdit_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bEdit_InPart.TabIndex = 7
        Me.toolTip.SetToolTip(Me.bEdit_InPart, "Изменение реквизитов нерезидента")
        Me.bEdit_InPart.UseVisualStyleBackColor = False
        '
        'bRemove_InPart
        '
        Me.bRemove_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove_InPart.Enabled = False
        Me.bRemove_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_InPart.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_InPart.Location = New System.Drawing.Point(0, 58)
        Me.bRemove_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bRemove_InPart.Name = "bRemove_InPart"
        Me.bRemove_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_InPart.TabIndex = 9
        Me.toolTip.SetToolTip(Me.bRemove_InPart, "Удаление сведений о нерезиденте")
        Me.bRemove_InPart.UseVisualStyleBackColor = True
        '
        'bUp_InPart
        '
        Me.bUp_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bUp_InPart.Enabled = False
        Me.bUp_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUp_InPart.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.bUp_InPart.Location = New System.Drawing.Point(0, 87)
        Me.bUp_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bUp_InPart.Name = "bUp_InPart"
        Me.bUp_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bUp_InPart.TabIndex = 10
        Me.toolTip.SetToolTip(Me.bUp_InPart, "Перемещение сведений о нерезиденте на 1 строку вверх")
        Me.bUp_InPart.UseVisualStyleBackColor = True
        '
        'bDown_InPart
        '
        Me.bDown_InPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDown_InPart.Enabled = False
        Me.bDown_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDown_InPart.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.bDown_InPart.Location = New System.Drawing.Point(0, 116)
        Me.bDown_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bDown_InPart.Name = "bDown_InPart"
        Me.bDown_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bDown_InPart.TabIndex = 11
        Me.toolTip.SetToolTip(Me.bDown_InPart, "Перемещение сведений о нерезиденте на 1 строку вниз")
        Me.bDown_InPart.UseVisualStyleBackColor = True
        '
        'gvIN_PART
        '
        Me.gvIN_PART.AllowUserToAddRows = False
        Me.gvIN_PART.AllowUserToDeleteRows = False
        Me.gvIN_PART.AllowUserToOrderColumns = True
        Me.gvIN_PART.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gvIN_PART.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvIN_PART.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvIN_PART.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvIN_PART.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvIN_PART.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvIN_PART.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_IN_PART_ID, Me.D101, Me.D102, Me.D103, Me.PRIZ_AFFILIATED, Me.PARTNER_ID})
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
        Me.gvIN_PART.ResetSettinsOnVersion = "24.2"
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
        Me.gvIN_PART.Size = New System.Drawing.Size(691, 134)
        Me.gvIN_PART.TabIndex = 0
        '
        'XML_VBK_IN_PART_ID
        '
        Me.XML_VBK_IN_PART_ID.AllowUserToSee = False
        Me.XML_VBK_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_IN_PART_ID.DataPropertyName = "XML_VBK_IN_PART_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.XML_VBK_IN_PART_ID.HeaderText = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.IsPrimaryKey = True
        Me.XML_VBK_IN_PART_ID.Name = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.ReadOnly = True
        Me.XML_VBK_IN_PART_ID.Visible = False
        '
        'D101
        '
        Me.D101.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D101.DataPropertyName = "D101"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.DefaultCellStyle = DataGridViewCellStyle7
        Me.D101.FillWeight = 277.0!
        Me.D101.HeaderText = "Наименование"
        Me.D101.Name = "D101"
        Me.D101.ReadOnly = True
        Me.D101.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D102
        '
        Me.D102.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D102.DataPropertyName = "D102"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.DefaultCellStyle = DataGridViewCellStyle8
        Me.D102.FillWeight = 185.0!
        Me.D102.HeaderText = "Наименование страны"
        Me.D102.Name = "D102"
        Me.D102.ReadOnly = True
        Me.D102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D103
        '
        Me.D103.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D103.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D103.DataPropertyName = "D103"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.DefaultCellStyle = DataGridViewCellStyle9
        Me.D103.FillWeight = 72.0!
        Me.D103.HeaderText = "Код страны"
        Me.D103.Name = "D103"
        Me.D103.ReadOnly = True
        Me.D103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D103.Width = 60
        '
        'PRIZ_AFFILIATED
        '
        Me.PRIZ_AFFILIATED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_AFFILIATED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_AFFILIATED.DataPropertyName = "PRIZ_AFFILIATED"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.DefaultCellStyle = DataGridViewCellStyle10
        Me.PRIZ_AFFILIATED.HeaderText = "Признак аффилированного лица"
        Me.PRIZ_AFFILIATED.Name = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.ReadOnly = True
        Me.PRIZ_AFFILIATED.Width = 117
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle11
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PARTNER_ID.Visible = False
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
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()

    End Sub

End Class
