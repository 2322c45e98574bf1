Partial Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.toolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.bAdd_InPart = New System.Windows.Forms.Button()
        Me.bEdit_InPart = New System.Windows.Forms.Button()
        Me.bRemove_InPart = New System.Windows.Forms.Button()
        Me.bUp_InPart = New System.Windows.Forms.Button()
        Me.bDown_InPart = New System.Windows.Forms.Button()
        Me.bEdit_PsPerevod = New System.Windows.Forms.Button()
        Me.bDown_PsPerevod = New System.Windows.Forms.Button()
        Me.bUp_PsPerevod = New System.Windows.Forms.Button()
        Me.bRemove_PsPerevod = New System.Windows.Forms.Button()
        Me.bAdd_PsPerevod = New System.Windows.Forms.Button()
        Me.bEdit_PsMod = New System.Windows.Forms.Button()
        Me.bRemove_PsMod = New System.Windows.Forms.Button()
        Me.bAdd_PsMod = New System.Windows.Forms.Button()
        Me.txtP_Document = New System.Windows.Forms.Label()
        Me.txtPriznak_L = New System.Windows.Forms.Label()
        Me.tabP_Resident = New System.Windows.Forms.TabPage()
        Me.tbP_CodeCountry = New System.Windows.Forms.TextBox()
        Me.txtP_CodeCountry = New System.Windows.Forms.Label()
        Me.tbPriznak_L = New System.Windows.Forms.TextBox()
        Me.txtP_DocumentNumber = New System.Windows.Forms.Label()
        Me.P_DocumentDate = New System.Windows.Forms.Label()
        Me.tbP_DocumentDate = New System.Windows.Forms.MaskedTextBox()
        Me.tbP_DocumentNumber = New System.Windows.Forms.TextBox()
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
        Me.gbPS = New System.Windows.Forms.GroupBox()
        Me.txtR1234 = New System.Windows.Forms.Label()
        Me.cbR12345 = New System.Windows.Forms.ComboBox()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabResident = New System.Windows.Forms.TabPage()
        Me.tbRegDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtRegDate = New System.Windows.Forms.Label()
        Me.tbKpp = New System.Windows.Forms.MaskedTextBox()
        Me.tbInn = New System.Windows.Forms.MaskedTextBox()
        Me.tbRegNum = New System.Windows.Forms.MaskedTextBox()
        Me.txtInnKppSep = New System.Windows.Forms.Label()
        Me.tbInnKpp = New System.Windows.Forms.Label()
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
        Me.cbD112 = New System.Windows.Forms.ComboBox()
        Me.txtD112 = New System.Windows.Forms.Label()
        Me.tbD111 = New System.Windows.Forms.TextBox()
        Me.tbD110 = New System.Windows.Forms.TextBox()
        Me.txtD110 = New System.Windows.Forms.Label()
        Me.txtD111 = New System.Windows.Forms.Label()
        Me.tabTransh = New System.Windows.Forms.TabPage()
        Me.gvTRANSH = New BCCAS.Data.GridView()
        Me.XML_VBK_TRANSH_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D113 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D114 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D115 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D116 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D117 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txtTransh = New System.Windows.Forms.Label()
        Me.tabPsPerevod = New System.Windows.Forms.TabPage()
        Me.gvPS_PEREVOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D119 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D120 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D121 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D122 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPsMod = New System.Windows.Forms.TabPage()
        Me.gvPS_MOD = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_MOD_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D123 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D124 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D125 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.D126 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.TIP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabPasport0 = New System.Windows.Forms.TabPage()
        Me.tbPasport0 = New System.Windows.Forms.TextBox()
        Me.txtPasport0 = New System.Windows.Forms.Label()
        Me.tab71_72 = New System.Windows.Forms.TabPage()
        Me.tbD128 = New System.Windows.Forms.TextBox()
        Me.tbD131 = New System.Windows.Forms.TextBox()
        Me.txt7_2 = New System.Windows.Forms.Label()
        Me.tbD130 = New System.Windows.Forms.TextBox()
        Me.txtD130 = New System.Windows.Forms.Label()
        Me.txtD129 = New System.Windows.Forms.Label()
        Me.tbD129 = New System.Windows.Forms.TextBox()
        Me.txtD128 = New System.Windows.Forms.Label()
        Me.tbD127 = New System.Windows.Forms.TextBox()
        Me.txtD127 = New System.Windows.Forms.Label()
        Me.txt7_1 = New System.Windows.Forms.Label()
        Me.tab73 = New System.Windows.Forms.TabPage()
        Me.tbF135 = New System.Windows.Forms.TextBox()
        Me.txtF135 = New System.Windows.Forms.Label()
        Me.tbF134 = New System.Windows.Forms.TextBox()
        Me.txtF134 = New System.Windows.Forms.Label()
        Me.tbF133 = New System.Windows.Forms.TextBox()
        Me.txtF133 = New System.Windows.Forms.Label()
        Me.tbD132 = New System.Windows.Forms.TextBox()
        Me.txt7_3 = New System.Windows.Forms.Label()
        Me.tbD133 = New System.Windows.Forms.TextBox()
        Me.txtD133 = New System.Windows.Forms.Label()
        Me.txtD132 = New System.Windows.Forms.Label()
        Me.tab81_82 = New System.Windows.Forms.TabPage()
        Me.tbGR12 = New System.Windows.Forms.TextBox()
        Me.tbGR11 = New System.Windows.Forms.TextBox()
        Me.txtGR12 = New System.Windows.Forms.Label()
        Me.txtGR11 = New System.Windows.Forms.Label()
        Me.txt8_2 = New System.Windows.Forms.Label()
        Me.txt8_1 = New System.Windows.Forms.Label()
        Me.gvGRAF_VOZVR = New BCCAS.Data.GridView()
        Me.XML_VBK_GRAF_VOZVR_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D135 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D136 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D137 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D139 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D140 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tab83_84 = New System.Windows.Forms.TabPage()
        Me.txtInvest = New System.Windows.Forms.Label()
        Me.tbInvest = New System.Windows.Forms.TextBox()
        Me.txtSum = New System.Windows.Forms.Label()
        Me.txt8_4 = New System.Windows.Forms.Label()
        Me.txt8_3 = New System.Windows.Forms.Label()
        Me.tbSum = New System.Windows.Forms.TextBox()
        Me.tab85 = New System.Windows.Forms.TabPage()
        Me.gvZAIM = New BCCAS.Data.GridView()
        Me.XML_VBK_ZAIM_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D142 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D143 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D144 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D145 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.txt8_5 = New System.Windows.Forms.Label()
        Me.tabOplata = New System.Windows.Forms.TabPage()
        Me.gvOPLATA = New BCCAS.Data.GridView()
        Me.D201 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D202 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D203 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F203 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D204 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D205 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D206 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D207 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D208 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D209 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D210 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D211 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F211 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F212 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.F213 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D213 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D298 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D214 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OPLATA_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.OPLATA_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_OPLATA_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabSprConfirm = New System.Windows.Forms.TabPage()
        Me.gvSPR_CONFIRM = New BCCAS.Data.GridView()
        Me.tabPS_7 = New System.Windows.Forms.TabPage()
        Me.tbKBDate1 = New System.Windows.Forms.MaskedTextBox()
        Me.cbKBPr1 = New System.Windows.Forms.ComboBox()
        Me.txtPS7_KB1 = New System.Windows.Forms.Label()
        Me.tabR_IV = New System.Windows.Forms.TabPage()
        Me.gvZADOL = New BCCAS.Data.GridView()
        Me.D401 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D402 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D403 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D404 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D405 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D406 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D407 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RIV_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RIV_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_RIV_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabR_V_I = New System.Windows.Forms.TabPage()
        Me.gvVIOLATIONS_V_I = New BCCAS.Data.GridView()
        Me.D502 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D503 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D504 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D505 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D506 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D507 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D508 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_V_I_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_V_I_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_IV_I_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabR_V_II = New System.Windows.Forms.TabPage()
        Me.gvVIOLATIONS_V_II = New BCCAS.Data.GridView()
        Me.D522 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D523 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D524 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D525 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D526 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D527 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D528 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_V_II_REGN0 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.R_V_II_DATE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_IV_II_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabPsThirdParty = New System.Windows.Forms.TabPage()
        Me.gvThirdParty = New BCCAS.Data.GridView()
        Me.XML_VBK_PS_THIRD_PARTY_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_THIRD_PARTY_NAME = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_THIRD_PARTY_INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.XML_VBK_PS_THIRD_PARTY_KODS = New BCCAS.Data.GridViewTextBoxColumn()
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
        Me.D398 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SPR_CONFIRM_REGN0 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SPR_CONFIRM_DATE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XML_VBK_SPR_CONFIRM_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.tabP_Resident.SuspendLayout()
        Me.gbPS.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tabResident.SuspendLayout()
        Me.tabInPart.SuspendLayout()
        Me.flowSearchExistsPartners.SuspendLayout()
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMainInPart.SuspendLayout()
        Me.tabDogovor.SuspendLayout()
        Me.tabTransh.SuspendLayout()
        CType(Me.gvTRANSH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsPerevod.SuspendLayout()
        CType(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsMod.SuspendLayout()
        CType(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPasport0.SuspendLayout()
        Me.tab71_72.SuspendLayout()
        Me.tab73.SuspendLayout()
        Me.tab81_82.SuspendLayout()
        CType(Me.gvGRAF_VOZVR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab83_84.SuspendLayout()
        Me.tab85.SuspendLayout()
        CType(Me.gvZAIM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabOplata.SuspendLayout()
        CType(Me.gvOPLATA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSprConfirm.SuspendLayout()
        CType(Me.gvSPR_CONFIRM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPS_7.SuspendLayout()
        Me.tabR_IV.SuspendLayout()
        CType(Me.gvZADOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabR_V_I.SuspendLayout()
        CType(Me.gvVIOLATIONS_V_I, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabR_V_II.SuspendLayout()
        CType(Me.gvVIOLATIONS_V_II, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPsThirdParty.SuspendLayout()
        CType(Me.gvThirdParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDate
        '
        Me.txtDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Bold)
        Me.txtDate.Location = New System.Drawing.Point(12, 38)
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Size = New System.Drawing.Size(206, 44)
        Me.txtDate.TabIndex = 0
        Me.txtDate.Text = "Уникальный номер кредитного договора"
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
        Me.bSave.Location = New System.Drawing.Point(571, 567)
        Me.bSave.Name = "bSave"
        Me.bSave.Size = New System.Drawing.Size(102, 31)
        Me.bSave.TabIndex = 22
        Me.bSave.Text = "Сохранить"
        Me.bSave.UseVisualStyleBackColor = True
        '
        'bCancel
        '
        Me.bCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bCancel.Location = New System.Drawing.Point(679, 567)
        Me.bCancel.Name = "bCancel"
        Me.bCancel.Size = New System.Drawing.Size(102, 31)
        Me.bCancel.TabIndex = 23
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
        Me.tbBank.Text = "АО ""Образец"""
        '
        'bAccept
        '
        Me.bAccept.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bAccept.Location = New System.Drawing.Point(15, 567)
        Me.bAccept.Name = "bAccept"
        Me.bAccept.Size = New System.Drawing.Size(245, 31)
        Me.bAccept.TabIndex = 20
        Me.bAccept.Text = "Принять договор на обслуживание"
        Me.bAccept.UseVisualStyleBackColor = True
        '
        'bCheck
        '
        Me.bCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bCheck.Location = New System.Drawing.Point(271, 567)
        Me.bCheck.Name = "bCheck"
        Me.bCheck.Size = New System.Drawing.Size(122, 31)
        Me.bCheck.TabIndex = 21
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
        Me.tbDate.Size = New System.Drawing.Size(91, 20)
        Me.tbDate.TabIndex = 2
        Me.tbDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'toolTip
        '
        Me.toolTip.AutoPopDelay = 10000
        Me.toolTip.InitialDelay = 500
        Me.toolTip.ReshowDelay = 100
        '
        'bAdd_InPart
        '
        Me.bAdd_InPart.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_InPart.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_InPart.Location = New System.Drawing.Point(0, 0)
        Me.bAdd_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bAdd_InPart.Name = "bAdd_InPart"
        Me.bAdd_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_InPart.TabIndex = 1
        Me.toolTip.SetToolTip(Me.bAdd_InPart, "Добавление сведений о нерезиденте")
        Me.bAdd_InPart.UseVisualStyleBackColor = False
        '
        'bEdit_InPart
        '
        Me.bEdit_InPart.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_InPart.Cursor = System.Windows.Forms.Cursors.Hand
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
        Me.bRemove_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove_InPart.Enabled = False
        Me.bRemove_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_InPart.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_InPart.Location = New System.Drawing.Point(0, 58)
        Me.bRemove_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bRemove_InPart.Name = "bRemove_InPart"
        Me.bRemove_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_InPart.TabIndex = 8
        Me.toolTip.SetToolTip(Me.bRemove_InPart, "Удаление сведений о нерезиденте")
        Me.bRemove_InPart.UseVisualStyleBackColor = True
        '
        'bUp_InPart
        '
        Me.bUp_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bUp_InPart.Enabled = False
        Me.bUp_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUp_InPart.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.bUp_InPart.Location = New System.Drawing.Point(0, 87)
        Me.bUp_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bUp_InPart.Name = "bUp_InPart"
        Me.bUp_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bUp_InPart.TabIndex = 9
        Me.toolTip.SetToolTip(Me.bUp_InPart, "Перемещение сведений о нерезиденте на 1 строку вверх")
        Me.bUp_InPart.UseVisualStyleBackColor = True
        '
        'bDown_InPart
        '
        Me.bDown_InPart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDown_InPart.Enabled = False
        Me.bDown_InPart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDown_InPart.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.bDown_InPart.Location = New System.Drawing.Point(0, 116)
        Me.bDown_InPart.Margin = New System.Windows.Forms.Padding(0, 0, 0, 6)
        Me.bDown_InPart.Name = "bDown_InPart"
        Me.bDown_InPart.Size = New System.Drawing.Size(32, 23)
        Me.bDown_InPart.TabIndex = 10
        Me.toolTip.SetToolTip(Me.bDown_InPart, "Перемещение сведений о нерезиденте на 1 строку вниз")
        Me.bDown_InPart.UseVisualStyleBackColor = True
        '
        'bEdit_PsPerevod
        '
        Me.bEdit_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit_PsPerevod.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_PsPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bEdit_PsPerevod.Enabled = False
        Me.bEdit_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit_PsPerevod.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit_PsPerevod.Location = New System.Drawing.Point(704, 63)
        Me.bEdit_PsPerevod.Name = "bEdit_PsPerevod"
        Me.bEdit_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bEdit_PsPerevod.TabIndex = 2
        Me.toolTip.SetToolTip(Me.bEdit_PsPerevod, "Изменение сведений об оформлении, о переводе и закрытии ПС")
        Me.bEdit_PsPerevod.UseVisualStyleBackColor = False
        '
        'bDown_PsPerevod
        '
        Me.bDown_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDown_PsPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bDown_PsPerevod.Enabled = False
        Me.bDown_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDown_PsPerevod.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.bDown_PsPerevod.Location = New System.Drawing.Point(704, 167)
        Me.bDown_PsPerevod.Name = "bDown_PsPerevod"
        Me.bDown_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bDown_PsPerevod.TabIndex = 12
        Me.toolTip.SetToolTip(Me.bDown_PsPerevod, "Перемещение сведений об оформлении, о переводе и закрытии ПС на 1 строку вниз")
        Me.bDown_PsPerevod.UseVisualStyleBackColor = True
        '
        'bUp_PsPerevod
        '
        Me.bUp_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bUp_PsPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bUp_PsPerevod.Enabled = False
        Me.bUp_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUp_PsPerevod.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.bUp_PsPerevod.Location = New System.Drawing.Point(704, 138)
        Me.bUp_PsPerevod.Name = "bUp_PsPerevod"
        Me.bUp_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bUp_PsPerevod.TabIndex = 11
        Me.toolTip.SetToolTip(Me.bUp_PsPerevod, "Перемещение сведений об оформлении, о переводе и закрытии ПС на 1 строку вверх")
        Me.bUp_PsPerevod.UseVisualStyleBackColor = True
        '
        'bRemove_PsPerevod
        '
        Me.bRemove_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove_PsPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove_PsPerevod.Enabled = False
        Me.bRemove_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_PsPerevod.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_PsPerevod.Location = New System.Drawing.Point(704, 92)
        Me.bRemove_PsPerevod.Name = "bRemove_PsPerevod"
        Me.bRemove_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_PsPerevod.TabIndex = 3
        Me.toolTip.SetToolTip(Me.bRemove_PsPerevod, "Удаление сведений об оформлении, о переводе и закрытии ПС")
        Me.bRemove_PsPerevod.UseVisualStyleBackColor = True
        '
        'bAdd_PsPerevod
        '
        Me.bAdd_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd_PsPerevod.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_PsPerevod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_PsPerevod.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_PsPerevod.Location = New System.Drawing.Point(704, 34)
        Me.bAdd_PsPerevod.Name = "bAdd_PsPerevod"
        Me.bAdd_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_PsPerevod.TabIndex = 1
        Me.toolTip.SetToolTip(Me.bAdd_PsPerevod, "Добавление сведений об оформлении, о переводе и закрытии ПС")
        Me.bAdd_PsPerevod.UseVisualStyleBackColor = False
        '
        'bEdit_PsMod
        '
        Me.bEdit_PsMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit_PsMod.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_PsMod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bEdit_PsMod.Enabled = False
        Me.bEdit_PsMod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit_PsMod.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit_PsMod.Location = New System.Drawing.Point(704, 63)
        Me.bEdit_PsMod.Name = "bEdit_PsMod"
        Me.bEdit_PsMod.Size = New System.Drawing.Size(32, 23)
        Me.bEdit_PsMod.TabIndex = 2
        Me.toolTip.SetToolTip(Me.bEdit_PsMod, "Изменение сведений о переоформлении ПС")
        Me.bEdit_PsMod.UseVisualStyleBackColor = False
        '
        'bRemove_PsMod
        '
        Me.bRemove_PsMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove_PsMod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bRemove_PsMod.Enabled = False
        Me.bRemove_PsMod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_PsMod.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_PsMod.Location = New System.Drawing.Point(704, 92)
        Me.bRemove_PsMod.Name = "bRemove_PsMod"
        Me.bRemove_PsMod.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_PsMod.TabIndex = 3
        Me.toolTip.SetToolTip(Me.bRemove_PsMod, "Удаление сведений о переоформлении ПС")
        Me.bRemove_PsMod.UseVisualStyleBackColor = True
        '
        'bAdd_PsMod
        '
        Me.bAdd_PsMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd_PsMod.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_PsMod.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bAdd_PsMod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_PsMod.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_PsMod.Location = New System.Drawing.Point(704, 34)
        Me.bAdd_PsMod.Name = "bAdd_PsMod"
        Me.bAdd_PsMod.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_PsMod.TabIndex = 1
        Me.toolTip.SetToolTip(Me.bAdd_PsMod, "Добавление сведений о переоформлении ПС")
        Me.bAdd_PsMod.UseVisualStyleBackColor = False
        '
        'txtP_Document
        '
        Me.txtP_Document.AutoSize = True
        Me.txtP_Document.Location = New System.Drawing.Point(6, 232)
        Me.txtP_Document.Name = "txtP_Document"
        Me.txtP_Document.Size = New System.Drawing.Size(225, 13)
        Me.txtP_Document.TabIndex = 91
        Me.txtP_Document.Text = "Документ, подтверждающий переход прав"
        Me.toolTip.SetToolTip(Me.txtP_Document, "Документ, подтверждающий переход прав (требований) или перевод долга по кредитно" & _
        "му договору")
        '
        'txtPriznak_L
        '
        Me.txtPriznak_L.AutoSize = True
        Me.txtPriznak_L.Location = New System.Drawing.Point(6, 14)
        Me.txtPriznak_L.Name = "txtPriznak_L"
        Me.txtPriznak_L.Size = New System.Drawing.Size(288, 13)
        Me.txtPriznak_L.TabIndex = 97
        Me.txtPriznak_L.Text = "Признак лица, которому переходят права (требования)"
        Me.toolTip.SetToolTip(Me.txtPriznak_L, "Признак лица, которому переходят права (требования) (на которое переводится долг)" & _
        "")
        '
        'tabP_Resident
        '
        Me.tabP_Resident.Controls.Add(Me.tbP_CodeCountry)
        Me.tabP_Resident.Controls.Add(Me.txtP_CodeCountry)
        Me.tabP_Resident.Controls.Add(Me.tbPriznak_L)
        Me.tabP_Resident.Controls.Add(Me.txtPriznak_L)
        Me.tabP_Resident.Controls.Add(Me.txtP_DocumentNumber)
        Me.tabP_Resident.Controls.Add(Me.P_DocumentDate)
        Me.tabP_Resident.Controls.Add(Me.tbP_DocumentDate)
        Me.tabP_Resident.Controls.Add(Me.tbP_DocumentNumber)
        Me.tabP_Resident.Controls.Add(Me.txtP_Document)
        Me.tabP_Resident.Controls.Add(Me.tbP_RegDate)
        Me.tabP_Resident.Controls.Add(Me.Label1)
        Me.tabP_Resident.Controls.Add(Me.tbP_Kpp)
        Me.tabP_Resident.Controls.Add(Me.tbP_Inn)
        Me.tabP_Resident.Controls.Add(Me.tbP_RegNum)
        Me.tabP_Resident.Controls.Add(Me.Label2)
        Me.tabP_Resident.Controls.Add(Me.Label3)
        Me.tabP_Resident.Controls.Add(Me.Label4)
        Me.tabP_Resident.Controls.Add(Me.tbP_Ofis)
        Me.tabP_Resident.Controls.Add(Me.Label5)
        Me.tabP_Resident.Controls.Add(Me.tbP_Korpus)
        Me.tabP_Resident.Controls.Add(Me.Label6)
        Me.tabP_Resident.Controls.Add(Me.tbP_Dom)
        Me.tabP_Resident.Controls.Add(Me.Label7)
        Me.tabP_Resident.Controls.Add(Me.tbP_NPunkt)
        Me.tabP_Resident.Controls.Add(Me.Label8)
        Me.tabP_Resident.Controls.Add(Me.tbP_Ulica)
        Me.tabP_Resident.Controls.Add(Me.Label9)
        Me.tabP_Resident.Controls.Add(Me.tbP_Gorod)
        Me.tabP_Resident.Controls.Add(Me.Label10)
        Me.tabP_Resident.Controls.Add(Me.tbP_Rajon)
        Me.tabP_Resident.Controls.Add(Me.Label11)
        Me.tabP_Resident.Controls.Add(Me.tbP_Subject)
        Me.tabP_Resident.Controls.Add(Me.Label12)
        Me.tabP_Resident.Controls.Add(Me.tbP_Resident)
        Me.tabP_Resident.Controls.Add(Me.Label13)
        Me.tabP_Resident.Location = New System.Drawing.Point(4, 130)
        Me.tabP_Resident.Name = "tabP_Resident"
        Me.tabP_Resident.Size = New System.Drawing.Size(743, 269)
        Me.tabP_Resident.TabIndex = 17
        Me.tabP_Resident.Text = "9. Сведения о резиденте / нерезиденте / новом кредиторе - ФЛ, которому переходят" & _
            " права"
        Me.tabP_Resident.UseVisualStyleBackColor = True
        '
        'tbP_CodeCountry
        '
        Me.tbP_CodeCountry.Location = New System.Drawing.Point(144, 255)
        Me.tbP_CodeCountry.MaxLength = 6
        Me.tbP_CodeCountry.Name = "tbP_CodeCountry"
        Me.tbP_CodeCountry.Size = New System.Drawing.Size(52, 20)
        Me.tbP_CodeCountry.TabIndex = 95
        '
        'txtP_CodeCountry
        '
        Me.txtP_CodeCountry.AutoSize = True
        Me.txtP_CodeCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtP_CodeCountry.Location = New System.Drawing.Point(6, 258)
        Me.txtP_CodeCountry.Name = "txtP_CodeCountry"
        Me.txtP_CodeCountry.Size = New System.Drawing.Size(134, 13)
        Me.txtP_CodeCountry.TabIndex = 129
        Me.txtP_CodeCountry.Text = "Код страны нерезидента"
        Me.txtP_CodeCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPriznak_L
        '
        Me.tbPriznak_L.Location = New System.Drawing.Point(318, 11)
        Me.tbPriznak_L.MaxLength = 2
        Me.tbPriznak_L.Name = "tbPriznak_L"
        Me.tbPriznak_L.Size = New System.Drawing.Size(42, 20)
        Me.tbPriznak_L.TabIndex = 60
        '
        'txtP_DocumentNumber
        '
        Me.txtP_DocumentNumber.AutoSize = True
        Me.txtP_DocumentNumber.Location = New System.Drawing.Point(286, 232)
        Me.txtP_DocumentNumber.Name = "txtP_DocumentNumber"
        Me.txtP_DocumentNumber.Size = New System.Drawing.Size(18, 13)
        Me.txtP_DocumentNumber.TabIndex = 96
        Me.txtP_DocumentNumber.Text = "№"
        '
        'P_DocumentDate
        '
        Me.P_DocumentDate.AutoSize = True
        Me.P_DocumentDate.Location = New System.Drawing.Point(608, 232)
        Me.P_DocumentDate.Name = "P_DocumentDate"
        Me.P_DocumentDate.Size = New System.Drawing.Size(18, 13)
        Me.P_DocumentDate.TabIndex = 95
        Me.P_DocumentDate.Text = "от"
        '
        'tbP_DocumentDate
        '
        Me.tbP_DocumentDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbP_DocumentDate.HidePromptOnLeave = True
        Me.tbP_DocumentDate.Location = New System.Drawing.Point(629, 229)
        Me.tbP_DocumentDate.Mask = "00\/00\/0000"
        Me.tbP_DocumentDate.Name = "tbP_DocumentDate"
        Me.tbP_DocumentDate.Size = New System.Drawing.Size(100, 20)
        Me.tbP_DocumentDate.TabIndex = 94
        Me.tbP_DocumentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbP_DocumentNumber
        '
        Me.tbP_DocumentNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_DocumentNumber.Location = New System.Drawing.Point(310, 229)
        Me.tbP_DocumentNumber.MaxLength = 100
        Me.tbP_DocumentNumber.Name = "tbP_DocumentNumber"
        Me.tbP_DocumentNumber.Size = New System.Drawing.Size(266, 20)
        Me.tbP_DocumentNumber.TabIndex = 92
        '
        'tbP_RegDate
        '
        Me.tbP_RegDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbP_RegDate.HidePromptOnLeave = True
        Me.tbP_RegDate.Location = New System.Drawing.Point(522, 172)
        Me.tbP_RegDate.Mask = "00\/00\/0000"
        Me.tbP_RegDate.Name = "tbP_RegDate"
        Me.tbP_RegDate.Size = New System.Drawing.Size(97, 20)
        Me.tbP_RegDate.TabIndex = 87
        Me.tbP_RegDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 13)
        Me.Label1.TabIndex = 90
        Me.Label1.Text = "Дата внесения записи в гос. реестр"
        '
        'tbP_Kpp
        '
        Me.tbP_Kpp.HidePromptOnLeave = True
        Me.tbP_Kpp.Location = New System.Drawing.Point(269, 198)
        Me.tbP_Kpp.Name = "tbP_Kpp"
        Me.tbP_Kpp.Size = New System.Drawing.Size(96, 20)
        Me.tbP_Kpp.TabIndex = 89
        '
        'tbP_Inn
        '
        Me.tbP_Inn.HidePromptOnLeave = True
        Me.tbP_Inn.Location = New System.Drawing.Point(144, 198)
        Me.tbP_Inn.Name = "tbP_Inn"
        Me.tbP_Inn.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Inn.TabIndex = 88
        '
        'tbP_RegNum
        '
        Me.tbP_RegNum.HidePromptOnLeave = True
        Me.tbP_RegNum.Location = New System.Drawing.Point(144, 172)
        Me.tbP_RegNum.Name = "tbP_RegNum"
        Me.tbP_RegNum.Size = New System.Drawing.Size(100, 20)
        Me.tbP_RegNum.TabIndex = 86
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(251, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "/"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 84
        Me.Label3.Text = "ИНН / КПП"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 83
        Me.Label4.Text = "ОГРН"
        '
        'tbP_Ofis
        '
        Me.tbP_Ofis.Location = New System.Drawing.Point(629, 146)
        Me.tbP_Ofis.MaxLength = 200
        Me.tbP_Ofis.Name = "tbP_Ofis"
        Me.tbP_Ofis.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Ofis.TabIndex = 82
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(532, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Офис (квартира)"
        '
        'tbP_Korpus
        '
        Me.tbP_Korpus.Location = New System.Drawing.Point(391, 146)
        Me.tbP_Korpus.MaxLength = 200
        Me.tbP_Korpus.Name = "tbP_Korpus"
        Me.tbP_Korpus.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Korpus.TabIndex = 80
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(286, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Корпус (строение)"
        '
        'tbP_Dom
        '
        Me.tbP_Dom.Location = New System.Drawing.Point(144, 146)
        Me.tbP_Dom.MaxLength = 200
        Me.tbP_Dom.Name = "tbP_Dom"
        Me.tbP_Dom.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Dom.TabIndex = 79
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 13)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "Номер дома (владение)"
        '
        'tbP_NPunkt
        '
        Me.tbP_NPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_NPunkt.Location = New System.Drawing.Point(522, 94)
        Me.tbP_NPunkt.MaxLength = 500
        Me.tbP_NPunkt.Name = "tbP_NPunkt"
        Me.tbP_NPunkt.Size = New System.Drawing.Size(207, 20)
        Me.tbP_NPunkt.TabIndex = 75
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(388, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "Населенный пункт"
        '
        'tbP_Ulica
        '
        Me.tbP_Ulica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_Ulica.Location = New System.Drawing.Point(144, 120)
        Me.tbP_Ulica.MaxLength = 500
        Me.tbP_Ulica.Name = "tbP_Ulica"
        Me.tbP_Ulica.Size = New System.Drawing.Size(585, 20)
        Me.tbP_Ulica.TabIndex = 77
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 73
        Me.Label9.Text = "Улица"
        '
        'tbP_Gorod
        '
        Me.tbP_Gorod.Location = New System.Drawing.Point(144, 94)
        Me.tbP_Gorod.MaxLength = 500
        Me.tbP_Gorod.Name = "tbP_Gorod"
        Me.tbP_Gorod.Size = New System.Drawing.Size(216, 20)
        Me.tbP_Gorod.TabIndex = 72
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 71
        Me.Label10.Text = "Город"
        '
        'tbP_Rajon
        '
        Me.tbP_Rajon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_Rajon.Location = New System.Drawing.Point(522, 68)
        Me.tbP_Rajon.MaxLength = 500
        Me.tbP_Rajon.Name = "tbP_Rajon"
        Me.tbP_Rajon.Size = New System.Drawing.Size(207, 20)
        Me.tbP_Rajon.TabIndex = 70
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(388, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 69
        Me.Label11.Text = "Район"
        '
        'tbP_Subject
        '
        Me.tbP_Subject.Location = New System.Drawing.Point(144, 68)
        Me.tbP_Subject.MaxLength = 500
        Me.tbP_Subject.Name = "tbP_Subject"
        Me.tbP_Subject.Size = New System.Drawing.Size(216, 20)
        Me.tbP_Subject.TabIndex = 68
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 67
        Me.Label12.Text = "Субъект РФ"
        '
        'tbP_Resident
        '
        Me.tbP_Resident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_Resident.Location = New System.Drawing.Point(144, 37)
        Me.tbP_Resident.MaxLength = 600
        Me.tbP_Resident.Name = "tbP_Resident"
        Me.tbP_Resident.Size = New System.Drawing.Size(585, 20)
        Me.tbP_Resident.TabIndex = 66
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 13)
        Me.Label13.TabIndex = 65
        Me.Label13.Text = "Наименование / Ф.И.О."
        '
        'gbPS
        '
        Me.gbPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbPS.Controls.Add(Me.txtR1234)
        Me.gbPS.Controls.Add(Me.cbR12345)
        Me.gbPS.Controls.Add(Me.tabs)
        Me.gbPS.Location = New System.Drawing.Point(16, 90)
        Me.gbPS.Name = "gbPS"
        Me.gbPS.Size = New System.Drawing.Size(764, 454)
        Me.gbPS.TabIndex = 8
        Me.gbPS.TabStop = False
        '
        'txtR1234
        '
        Me.txtR1234.AutoSize = True
        Me.txtR1234.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtR1234.Location = New System.Drawing.Point(6, 21)
        Me.txtR1234.Name = "txtR1234"
        Me.txtR1234.Size = New System.Drawing.Size(170, 13)
        Me.txtR1234.TabIndex = 32
        Me.txtR1234.Text = "Укажите раздел для просмотра"
        '
        'cbR12345
        '
        Me.cbR12345.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbR12345.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbR12345.FormattingEnabled = True
        Me.cbR12345.Items.AddRange(New Object() {"Справочная информация", "ВБК. Раздел I.   Учетная информация", "ВБК. Раздел II.  Сведения о платежах", "ВБК. Раздел III. Сведения об исполнении обязательств по основному долгу по и" & _
                    "ным основаниям", "ВБК. Раздел IV. Расчет задолженности по основному долгу", "ВБК. Раздел V.  Сведения об исполнении резидентом требований ст. 19 закона РФ " & _
                    "173-ФЗ"})
        Me.cbR12345.Location = New System.Drawing.Point(223, 18)
        Me.cbR12345.Name = "cbR12345"
        Me.cbR12345.Size = New System.Drawing.Size(531, 21)
        Me.cbR12345.TabIndex = 0
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Controls.Add(Me.tabResident)
        Me.tabs.Controls.Add(Me.tabInPart)
        Me.tabs.Controls.Add(Me.tabDogovor)
        Me.tabs.Controls.Add(Me.tabTransh)
        Me.tabs.Controls.Add(Me.tabPsPerevod)
        Me.tabs.Controls.Add(Me.tabPsMod)
        Me.tabs.Controls.Add(Me.tabPasport0)
        Me.tabs.Controls.Add(Me.tab71_72)
        Me.tabs.Controls.Add(Me.tab73)
        Me.tabs.Controls.Add(Me.tab81_82)
        Me.tabs.Controls.Add(Me.tab83_84)
        Me.tabs.Controls.Add(Me.tab85)
        Me.tabs.Controls.Add(Me.tabP_Resident)
        Me.tabs.Controls.Add(Me.tabOplata)
        Me.tabs.Controls.Add(Me.tabSprConfirm)
        Me.tabs.Controls.Add(Me.tabPS_7)
        Me.tabs.Controls.Add(Me.tabR_IV)
        Me.tabs.Controls.Add(Me.tabR_V_I)
        Me.tabs.Controls.Add(Me.tabR_V_II)
        Me.tabs.Controls.Add(Me.tabPsThirdParty)
        Me.tabs.HotTrack = True
        Me.tabs.Location = New System.Drawing.Point(7, 45)
        Me.tabs.Multiline = True
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(751, 403)
        Me.tabs.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tabs.TabIndex = 1
        '
        'tabResident
        '
        Me.tabResident.Controls.Add(Me.tbRegDate)
        Me.tabResident.Controls.Add(Me.txtRegDate)
        Me.tabResident.Controls.Add(Me.tbKpp)
        Me.tabResident.Controls.Add(Me.tbInn)
        Me.tabResident.Controls.Add(Me.tbRegNum)
        Me.tabResident.Controls.Add(Me.txtInnKppSep)
        Me.tabResident.Controls.Add(Me.tbInnKpp)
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
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
