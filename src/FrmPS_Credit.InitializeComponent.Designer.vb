Partial Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.tbN_PS = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbRegN1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbRegN2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbKodContract = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbRezerv = New System.Windows.Forms.TextBox
        Me.cmbSave = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.TabPS_Credit = New System.Windows.Forms.TabControl
        Me.TabResidentRekvizit = New System.Windows.Forms.TabPage
        Me.BtnRekvFromSprav = New System.Windows.Forms.Button
        Me.tbKPP = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbINN = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbDGR = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tbOGRN = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbOffice = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbKorpus = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbHouse = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbStreet = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbPunkt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbCity = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbRegion = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbSub = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbNameR = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabIn_PartnerRekvizit = New System.Windows.Forms.TabPage
        Me.GpbIN_PART = New System.Windows.Forms.GroupBox
        Me.tbKod = New System.Windows.Forms.TextBox
        Me.tbInPartner = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.tbCountry = New System.Windows.Forms.TextBox
        Me.TabContractRekvizit = New System.Windows.Forms.TabPage
        Me.btnSelectVID_USLUG = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.btnEditDogovor = New System.Windows.Forms.Button
        Me.btnAddDogovor = New System.Windows.Forms.Button
        Me.BtnClrDogovor = New System.Windows.Forms.Button
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.btnTransh = New System.Windows.Forms.Button
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.btnKontrakt = New System.Windows.Forms.Button
        Me.tbF2_R3_G10 = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.tbF2_R3_G8 = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.chkF2_R3_G9 = New System.Windows.Forms.CheckBox
        Me.tbR3_G7 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.tbKVALK = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.tbNameValw = New System.Windows.Forms.TextBox
        Me.TabRazreshenia = New System.Windows.Forms.TabPage
        Me.Label80 = New System.Windows.Forms.Label
        Me.tbNAMES = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.cmbKODS = New System.Windows.Forms.ComboBox
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.gridRAZRESH = New System.Windows.Forms.DataGrid
        Me.tbDEND = New System.Windows.Forms.TextBox
        Me.tbSUM_RAZR = New System.Windows.Forms.TextBox
        Me.tbD_RAZR = New System.Windows.Forms.TextBox
        Me.tbN_RAZR = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnDel = New System.Windows.Forms.Button
        Me.cmbVALK4 = New System.Windows.Forms.ComboBox
        Me.cmbNameVALK4 = New System.Windows.Forms.ComboBox
        Me.TabDopInformation = New System.Windows.Forms.TabPage
        Me.BtnPS_MOD = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.tbPRIM = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbN_PS_MOD = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.tbD_CLOSE_DR = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox
        Me.lbN_PS_MOD = New System.Windows.Forms.Label
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox
        Me.TabPaymentCredit = New System.Windows.Forms.TabPage
        Me.tbF2_R61_G4 = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.tbF2_R61_G3 = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmbF2_R61_G2 = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.tbF2_R61_G1 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.TabZadolgnost = New System.Windows.Forms.TabPage
        Me.tbF2_R62_G3_DATE = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.cmbF2_R62_G1 = New System.Windows.Forms.ComboBox
        Me.tbF2_R62_G2 = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.tbNAMEV = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.PnlZadol = New System.Windows.Forms.Panel
        Me.gridZADOL = New System.Windows.Forms.DataGrid
        Me.btnDelZadol = New System.Windows.Forms.Button
        Me.btnEditZadol = New System.Windows.Forms.Button
        Me.btnAddZadol = New System.Windows.Forms.Button
        Me.TabGrafPayment = New System.Windows.Forms.TabPage
        Me.cmbNameVALK63 = New System.Windows.Forms.ComboBox
        Me.CmbVALK63 = New System.Windows.Forms.ComboBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.tbSUMP = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.tbD_PLAT = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.btnDel63 = New System.Windows.Forms.Button
        Me.btnEdit63 = New System.Windows.Forms.Button
        Me.btnAdd63 = New System.Windows.Forms.Button
        Me.gridGRAF_PLAT = New System.Windows.Forms.DataGrid
        Me.Label58 = New System.Windows.Forms.Label
        Me.tbF2_R63_USL = New System.Windows.Forms.TextBox
        Me.TabGRAF_VOZVRAT = New System.Windows.Forms.TabPage
        Me.cmbNameVALK64 = New System.Windows.Forms.ComboBox
        Me.cmbVALK64 = New System.Windows.Forms.ComboBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.btnDel64 = New System.Windows.Forms.Button
        Me.btnEdit64 = New System.Windows.Forms.Button
        Me.btnAdd64 = New System.Windows.Forms.Button
        Me.gridGRAF_VOZVR = New System.Windows.Forms.DataGrid
        Me.tbSUM_PROC = New System.Windows.Forms.TextBox
        Me.tbD_PROC = New System.Windows.Forms.TextBox
        Me.tbSUM_VOZV = New System.Windows.Forms.TextBox
        Me.tbD_VOZV = New System.Windows.Forms.TextBox
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.tbF2_R64_USL = New System.Windows.Forms.TextBox
        Me.TabInOrganization = New System.Windows.Forms.TabPage
        Me.chkF2_R65_KRED = New System.Windows.Forms.CheckBox
        Me.chkF2_R65_DMFO = New System.Windows.Forms.CheckBox
        Me.chkF2_R65_MB = New System.Windows.Forms.CheckBox
        Me.chkF2_R65_EBRR = New System.Windows.Forms.CheckBox
        Me.chkF2_R65_MFK = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TabLabelInvestirovanie = New System.Windows.Forms.TabPage
        Me.tbF2_R67_SUM = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.chkF2_R66_INVEST = New System.Windows.Forms.CheckBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.TabZAIM = New System.Windows.Forms.TabPage
        Me.cmbNameVALK68 = New System.Windows.Forms.ComboBox
        Me.cmbVALK68 = New System.Windows.Forms.ComboBox
        Me.btnDel68 = New System.Windows.Forms.Button
        Me.btnEdit68 = New System.Windows.Forms.Button
        Me.btnAdd68 = New System.Windows.Forms.Button
        Me.gridZAIM = New System.Windows.Forms.DataGrid
        Me.tbNameSTRZaim = New System.Windows.Forms.TextBox
        Me.tbSUM_PROCZaim = New System.Windows.Forms.TextBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.tbSUMPZaim = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.tbKODSTR = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.cmbInPartner = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.TabInfClosePs = New System.Windows.Forms.TabPage
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabPodpisi = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox
        Me.tbDatePodpisiR2 = New System.Windows.Forms.TextBox
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.ComboBox
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox
        Me.tbDatePodpisiR1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.tbDOLUpolnomB = New System.Windows.Forms.ComboBox
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox
        Me.tbDatePodpisiB = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbD_PS = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label84 = New System.Windows.Forms.Label
        Me.tbD_PRED = New System.Windows.Forms.TextBox
        Me.GroupBox1.SuspendLayout()
        Me.TabPS_Credit.SuspendLayout()
        Me.TabResidentRekvizit.SuspendLayout()
        Me.TabIn_PartnerRekvizit.SuspendLayout()
        Me.GpbIN_PART.SuspendLayout()
        Me.TabContractRekvizit.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.TabRazreshenia.SuspendLayout()
        CType(Me.gridRAZRESH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDopInformation.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPaymentCredit.SuspendLayout()
        Me.TabZadolgnost.SuspendLayout()
        Me.PnlZadol.SuspendLayout()
        CType(Me.gridZADOL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGrafPayment.SuspendLayout()
        CType(Me.gridGRAF_PLAT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGRAF_VOZVRAT.SuspendLayout()
        CType(Me.gridGRAF_VOZVR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInOrganization.SuspendLayout()
        Me.TabLabelInvestirovanie.SuspendLayout()
        Me.TabZAIM.SuspendLayout()
        CType(Me.gridZAIM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.TabInfClosePs.SuspendLayout()
        Me.TabPodpisi.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbKodContract)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(646, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Код вида кредитного договора"
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(8, 15)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(630, 21)
        Me.cmbKodContract.TabIndex = 0
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(264, 46)
        Me.tbN_PS.MaxLength = 8
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(158, 20)
        Me.tbN_PS.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(422, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 24)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "/"
        '
        'tbRegN1
        '
        Me.tbRegN1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.Location = New System.Drawing.Point(438, 46)
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.ReadOnly = True
        Me.tbRegN1.Size = New System.Drawing.Size(56, 20)
        Me.tbRegN1.TabIndex = 3
        Me.tbRegN1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(494, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "/"
        '
        'tbRegN2
        '
        Me.tbRegN2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.Location = New System.Drawing.Point(510, 46)
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.ReadOnly = True
        Me.tbRegN2.Size = New System.Drawing.Size(56, 20)
        Me.tbRegN2.TabIndex = 4
        Me.tbRegN2.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(574, 46)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 24)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "/"
        '
        'tbKodContract
        '
        Me.tbKodContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKodContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKodContract.Location = New System.Drawing.Point(590, 46)
        Me.tbKodContract.Name = "tbKodContract"
        Me.tbKodContract.ReadOnly = True
        Me.tbKodContract.Size = New System.Drawing.Size(24, 20)
        Me.tbKodContract.TabIndex = 5
        Me.tbKodContract.TabStop = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(614, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 24)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "/"
        '
        'tbRezerv
        '
        Me.tbRezerv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRezerv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRezerv.Location = New System.Drawing.Point(630, 46)
        Me.tbRezerv.Name = "tbRezerv"
        Me.tbRezerv.Size = New System.Drawing.Size(24, 20)
        Me.tbRezerv.TabIndex = 6
        Me.tbRezerv.Text = "0"
        '
        'cmbSave
        '
        Me.cmbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(11, 563)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(93, 23)
        Me.cmbSave.TabIndex = 45
        Me.cmbSave.Text = "Сохранить"
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(568, 563)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(93, 23)
        Me.cmbExit.TabIndex = 47
        Me.cmbExit.Text = "Закрыть"
        '
        'TabPS_Credit
        '
        Me.TabPS_Credit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPS_Credit.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabPS_Credit.Controls.Add(Me.TabResidentRekvizit)
        Me.TabPS_Credit.Controls.Add(Me.TabIn_PartnerRekvizit)
        Me.TabPS_Credit.Controls.Add(Me.TabContractRekvizit)
        Me.TabPS_Credit.Controls.Add(Me.TabRazreshenia)
        Me.TabPS_Credit.Controls.Add(Me.TabDopInformation)
        Me.TabPS_Credit.Controls.Add(Me.TabPaymentCredit)
        Me.TabPS_Credit.Controls.Add(Me.TabZadolgnost)
        Me.TabPS_Credit.Controls.Add(Me.TabGrafPayment)
        Me.TabPS_Credit.Controls.Add(Me.TabGRAF_VOZVRAT)
        Me.TabPS_Credit.Controls.Add(Me.TabInOrganization)
        Me.TabPS_Credit.Controls.Add(Me.TabLabelInvestirovanie)
        Me.TabPS_Credit.Controls.Add(Me.TabZAIM)
        Me.TabPS_Credit.Controls.Add(Me.TabInfClosePs)
        Me.TabPS_Credit.Controls.Add(Me.TabPodpisi)
        Me.TabPS_Credit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_Credit.HotTrack = True
        Me.TabPS_Credit.ItemSize = New System.Drawing.Size(400, 18)
        Me.TabPS_Credit.Location = New System.Drawing.Point(8, 90)
        Me.TabPS_Credit.Multiline = True
        Me.TabPS_Credit.Name = "TabPS_Credit"
        Me.TabPS_Credit.SelectedIndex = 0
        Me.TabPS_Credit.Size = New System.Drawing.Size(656, 474)
        Me.TabPS_Credit.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabPS_Credit.TabIndex = 39
        Me.TabPS_Credit.TabStop = False
        '
        'TabResidentRekvizit
        '
        Me.TabResidentRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabResidentRekvizit.Controls.Add(Me.BtnRekvFromSprav)
        Me.TabResidentRekvizit.Controls.Add(Me.tbKPP)
        Me.TabResidentRekvizit.Controls.Add(Me.Label13)
        Me.TabResidentRekvizit.Controls.Add(Me.tbINN)
        Me.TabResidentRekvizit.Controls.Add(Me.Label12)
        Me.TabResidentRekvizit.Controls.Add(Me.tbDGR)
        Me.TabResidentRekvizit.Controls.Add(Me.Label11)
        Me.TabResidentRekvizit.Controls.Add(Me.tbOGRN)
        Me.TabResidentRekvizit.Controls.Add(Me.Label10)
        Me.TabResidentRekvizit.Controls.Add(Me.tbOffice)
        Me.TabResidentRekvizit.Controls.Add(Me.Label9)
        Me.TabResidentRekvizit.Controls.Add(Me.tbKorpus)
        Me.TabResidentRekvizit.Controls.Add(Me.Label8)
        Me.TabResidentRekvizit.Controls.Add(Me.tbHouse)
        Me.TabResidentRekvizit.Controls.Add(Me.Label7)
        Me.TabResidentRekvizit.Controls.Add(Me.tbStreet)
        Me.TabResidentRekvizit.Controls.Add(Me.Label6)
        Me.TabResidentRekvizit.Controls.Add(Me.tbPunkt)
        Me.TabResidentRekvizit.Controls.Add(Me.Label5)
        Me.TabResidentRekvizit.Controls.Add(Me.tbCity)
        Me.TabResidentRekvizit.Controls.Add(Me.Label4)
        Me.TabResidentRekvizit.Controls.Add(Me.tbRegion)
        Me.TabResidentRekvizit.Controls.Add(Me.Label3)
        Me.TabResidentRekvizit.Controls.Add(Me.tbSub)
        Me.TabResidentRekvizit.Controls.Add(Me.Label2)
        Me.TabResidentRekvizit.Controls.Add(Me.tbNameR)
        Me.TabResidentRekvizit.Controls.Add(Me.Label1)
        Me.TabResidentRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabResidentRekvizit.Location = New System.Drawing.Point(4, 127)
        Me.TabResidentRekvizit.Name = "TabResidentRekvizit"
        Me.TabResidentRekvizit.Size = New System.Drawing.Size(648, 343)
        Me.TabResidentRekvizit.TabIndex = 0
        Me.TabResidentRekvizit.Text = "1. Сведения о резиденте"
        '
        'BtnRekvFromSprav
        '
        Me.BtnRekvFromSprav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRekvFromSprav.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnRekvFromSprav.Location = New System.Drawing.Point(7, 280)
        Me.BtnRekvFromSprav.Name = "BtnRekvFromSprav"
        Me.BtnRekvFromSprav.Size = New System.Drawing.Size(184, 23)
        Me.BtnRekvFromSprav.TabIndex = 39
        Me.BtnRekvFromSprav.Text = "Заполнить из справочника"
        '
        'tbKPP
        '
        Me.tbKPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(376, 255)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(264, 20)
        Me.tbKPP.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 255)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(360, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Код причины постановки на учет (КПП)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(376, 230)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(264, 20)
        Me.tbINN.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 230)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(360, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Идентификационный номер налогоплательщика (ИНН)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDGR
        '
        Me.tbDGR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR.Location = New System.Drawing.Point(376, 205)
        Me.tbDGR.MaxLength = 10
        Me.tbDGR.Name = "tbDGR"
        Me.tbDGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR.Size = New System.Drawing.Size(264, 20)
        Me.tbDGR.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(360, 20)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Дата внесения записи в государственный реестр"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.Location = New System.Drawing.Point(376, 180)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(264, 20)
        Me.tbOGRN.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(360, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Основной государственный регистрационный номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOffice
        '
        Me.tbOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOffice.Location = New System.Drawing.Point(570, 155)
        Me.tbOffice.MaxLength = 50
        Me.tbOffice.Name = "tbOffice"
        Me.tbOffice.Size = New System.Drawing.Size(70, 20)
        Me.tbOffice.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(456, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Офис (квартира)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKorpus
        '
        Me.tbKorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKorpus.Location = New System.Drawing.Point(376, 155)
        Me.tbKorpus.MaxLength = 50
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.Size = New System.Drawing.Size(75, 20)
        Me.tbKorpus.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(240, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Корпус (строение)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbHouse
        '
        Me.tbHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbHouse.Location = New System.Drawing.Point(169, 155)
        Me.tbHouse.MaxLength = 50
        Me.tbHouse.Name = "tbHouse"
        Me.tbHouse.Size = New System.Drawing.Size(66, 20)
        Me.tbHouse.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(155, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Номер дома (владение)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbStreet
        '
        Me.tbStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbStreet.Location = New System.Drawing.Point(232, 130)
        Me.tbStreet.MaxLength = 250
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(408, 20)
        Me.tbStreet.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(216, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPunkt
        '
        Me.tbPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPunkt.Location = New System.Drawing.Point(232, 105)
        Me.tbPunkt.MaxLength = 50
        Me.tbPunkt.Name = "tbPunkt"
        Me.tbPunkt.Size = New System.Drawing.Size(408, 20)
        Me.tbPunkt.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(216, 20)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Населённый пункт"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCity
        '
        Me.tbCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbCity.Location = New System.Drawing.Point(232, 80)
        Me.tbCity.MaxLength = 50
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(408, 20)
        Me.tbCity.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(216, 20)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Город"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbRegion
        '
        Me.tbRegion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegion.Location = New System.Drawing.Point(232, 55)
        Me.tbRegion.MaxLength = 50
        Me.tbRegion.Name = "tbRegion"
        Me.tbRegion.Size = New System.Drawing.Size(408, 20)
        Me.tbRegion.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(216, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Район"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSub
        '
        Me.tbSub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSub.Location = New System.Drawing.Point(232, 30)
        Me.tbSub.MaxLength = 50
        Me.tbSub.Name = "tbSub"
        Me.tbSub.Size = New System.Drawing.Size(408, 20)
        Me.tbSub.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Субъект РФ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameR
        '
        Me.tbNameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameR.Location = New System.Drawing.Point(232, 5)
        Me.tbNameR.MaxLength = 300
        Me.tbNameR.Name = "tbNameR"
        Me.tbNameR.Size = New System.Drawing.Size(408, 20)
        Me.tbNameR.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabIn_PartnerRekvizit
        '
        Me.TabIn_PartnerRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabIn_PartnerRekvizit.CausesValidation = False
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GpbIN_PART)
        Me.TabIn_PartnerRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabIn_PartnerRekvizit.Location = New System.Drawing.Point(4, 127)
        Me.TabIn_PartnerRekvizit.Name = "TabIn_PartnerRekvizit"
        Me.TabIn_PartnerRekvizit.Size = New System.Drawing.Size(648, 343)
        Me.TabIn_PartnerRekvizit.TabIndex = 1
        Me.TabIn_PartnerRekvizit.Text = "2. Реквизиты Иностранного Контрагента"
        Me.TabIn_PartnerRekvizit.Visible = False
        '
        'GpbIN_PART
        '
        Me.GpbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GpbIN_PART.Controls.Add(Me.tbKod)
        Me.GpbIN_PART.Controls.Add(Me.tbInPartner)
        Me.GpbIN_PART.Controls.Add(Me.Label21)
        Me.GpbIN_PART.Controls.Add(Me.Label20)
        Me.GpbIN_PART.Controls.Add(Me.tbCountry)
        Me.GpbIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GpbIN_PART.Location = New System.Drawing.Point(8, 8)
        Me.GpbIN_PART.Name = "GpbIN_PART"
        Me.GpbIN_PART.Size = New System.Drawing.Size(632, 105)
        Me.GpbIN_PART.TabIndex = 7
        Me.GpbIN_PART.TabStop = False
        Me.GpbIN_PART.Text = "Список Иностранных Контрагентов "
        '
        'tbKod
        '
        Me.tbKod.Location = New System.Drawing.Point(159, 71)
        Me.tbKod.Name = "tbKod"
        Me.tbKod.ReadOnly = True
        Me.tbKod.Size = New System.Drawing.Size(79, 20)
        Me.tbKod.TabIndex = 11
        Me.tbKod.TabStop = False
        '
        'tbInPartner
        '
        Me.tbInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInPartner.Location = New System.Drawing.Point(8, 16)
        Me.tbInPartner.Name = "tbInPartner"
        Me.tbInPartner.ReadOnly = True
        Me.tbInPartner.Size = New System.Drawing.Size(615, 20)
        Me.tbInPartner.TabIndex = 8
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 71)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(145, 20)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Код страны"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(8, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(145, 20)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Наименование страны"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCountry
        '
        Me.tbCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCountry.Location = New System.Drawing.Point(159, 46)
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.ReadOnly = True
        Me.tbCountry.Size = New System.Drawing.Size(464, 20)
        Me.tbCountry.TabIndex = 10
        Me.tbCountry.TabStop = False
        '
        'TabContractRekvizit
        '
        Me.TabContractRekvizit.AutoScroll = True
        Me.TabContractRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabContractRekvizit.CausesValidation = False
        Me.TabContractRekvizit.Controls.Add(Me.btnSelectVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.GroupBox10)
        Me.TabContractRekvizit.Controls.Add(Me.btnTransh)
        Me.TabContractRekvizit.Controls.Add(Me.cmbVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.Label82)
        Me.TabContractRekvizit.Controls.Add(Me.btnKontrakt)
        Me.TabContractRekvizit.Controls.Add(Me.tbF2_R3_G10)
        Me.TabContractRekvizit.Controls.Add(Me.Label43)
        Me.TabContractRekvizit.Controls.Add(Me.tbF2_R3_G8)
        Me.TabContractRekvizit.Controls.Add(Me.Label41)
        Me.TabContractRekvizit.Controls.Add(Me.Label19)
        Me.TabContractRekvizit.Controls.Add(Me.chkF2_R3_G9)
        Me.TabContractRekvizit.Controls.Add(Me.tbR3_G7)
        Me.TabContractRekvizit.Controls.Add(Me.Label42)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_END)
        Me.TabContractRekvizit.Controls.Add(Me.Label40)
        Me.TabContractRekvizit.Controls.Add(Me.tbSUMK)
        Me.TabContractRekvizit.Controls.Add(Me.Label39)
        Me.TabContractRekvizit.Controls.Add(Me.tbKVALK)
        Me.TabContractRekvizit.Controls.Add(Me.Label38)
        Me.TabContractRekvizit.Controls.Add(Me.tbNameValw)
        Me.TabContractRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabContractRekvizit.Location = New System.Drawing.Point(4, 127)
        Me.TabContractRekvizit.Name = "TabContractRekvizit"
        Me.TabContractRekvizit.Size = New System.Drawing.Size(648, 343)
        Me.TabContractRekvizit.TabIndex = 2
        Me.TabContractRekvizit.Text = "3. Общие сведения о кредитном договоре"
        Me.TabContractRekvizit.Visible = False
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(615, 279)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 130
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.btnEditDogovor)
        Me.GroupBox10.Controls.Add(Me.btnAddDogovor)
        Me.GroupBox10.Controls.Add(Me.BtnClrDogovor)
        Me.GroupBox10.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox10.Controls.Add(Me.tbD_DOPSOGL)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.tbD_KONTR)
        Me.GroupBox10.Controls.Add(Me.tbN_DOPSOGL)
        Me.GroupBox10.Controls.Add(Me.Label88)
        Me.GroupBox10.Controls.Add(Me.Label35)
        Me.GroupBox10.Controls.Add(Me.tbN_KONTR)
        Me.GroupBox10.Controls.Add(Me.Label37)
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(632, 96)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Информация о Договоре"
        '
        'btnEditDogovor
        '
        Me.btnEditDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDogovor.Enabled = False
        Me.btnEditDogovor.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditDogovor.Location = New System.Drawing.Point(571, 70)
        Me.btnEditDogovor.Name = "btnEditDogovor"
        Me.btnEditDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnEditDogovor.TabIndex = 85
        Me.btnEditDogovor.TabStop = False
        Me.btnEditDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnEditDogovor, "Изменить Договор (дополнительное соглашение)")
        '
        'btnAddDogovor
        '
        Me.btnAddDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDogovor.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDogovor.Location = New System.Drawing.Point(543, 70)
        Me.btnAddDogovor.Name = "btnAddDogovor"
        Me.btnAddDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnAddDogovor.TabIndex = 84
        Me.btnAddDogovor.TabStop = False
        Me.btnAddDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnAddDogovor, "Добавить Договор (дополнительное соглашение)")
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(599, 70)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrDogovor.TabIndex = 82
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Договоре (дополнительном соглашении)")
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDogovor.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDogovor.Location = New System.Drawing.Point(7, 70)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(530, 22)
        Me.btnFindDogovor.TabIndex = 13
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать Договор (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(544, 40)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(80, 20)
        Me.tbD_DOPSOGL.TabIndex = 12
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(393, 40)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(143, 20)
        Me.Label36.TabIndex = 7
        Me.Label36.Text = "Дата доп. соглашения"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(544, 16)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(80, 20)
        Me.tbD_KONTR.TabIndex = 10
        Me.tbD_KONTR.TabStop = False
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(168, 40)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(219, 20)
        Me.tbN_DOPSOGL.TabIndex = 11
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 40)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(154, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(393, 16)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(143, 20)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Дата "
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(168, 16)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(219, 20)
        Me.tbN_KONTR.TabIndex = 9
        Me.tbN_KONTR.TabStop = False
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(8, 16)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(154, 20)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Номер"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTransh
        '
        Me.btnTransh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTransh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTransh.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnTransh.Location = New System.Drawing.Point(8, 315)
        Me.btnTransh.Name = "btnTransh"
        Me.btnTransh.Size = New System.Drawing.Size(633, 21)
        Me.btnTransh.TabIndex = 12
        Me.btnTransh.Text = "Информация о траншах..."
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(462, 280)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(147, 21)
        Me.cmbVID_USLUG.TabIndex = 20
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Silver
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label82.Location = New System.Drawing.Point(8, 280)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(448, 28)
        Me.Label82.TabIndex = 70
        Me.Label82.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости, операций неторгового характера "
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKontrakt
        '
        Me.btnKontrakt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKontrakt.Enabled = False
        Me.btnKontrakt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnKontrakt.Location = New System.Drawing.Point(8, 312)
        Me.btnKontrakt.Name = "btnKontrakt"
        Me.btnKontrakt.Size = New System.Drawing.Size(633, 20)
        Me.btnKontrakt.TabIndex = 13
        Me.btnKontrakt.Text = "Предыдущие условия кредитного договора"
        Me.btnKontrakt.Visible = False
        '
        'tbF2_R3_G10
        '
        Me.tbF2_R3_G10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R3_G10.Location = New System.Drawing.Point(392, 255)
        Me.tbF2_R3_G10.Name = "tbF2_R3_G10"
        Me.tbF2_R3_G10.ReadOnly = True
        Me.tbF2_R3_G10.Size = New System.Drawing.Size(248, 20)
        Me.tbF2_R3_G10.TabIndex = 19
        Me.tbF2_R3_G10.TabStop = False
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Location = New System.Drawing.Point(8, 255)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(376, 20)
        Me.Label43.TabIndex = 25
        Me.Label43.Text = "Код срока погашения по кредитному договору"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R3_G8
        '
        Me.tbF2_R3_G8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R3_G8.Location = New System.Drawing.Point(392, 205)
        Me.tbF2_R3_G8.Name = "tbF2_R3_G8"
        Me.tbF2_R3_G8.ReadOnly = True
        Me.tbF2_R3_G8.Size = New System.Drawing.Size(248, 20)
        Me.tbF2_R3_G8.TabIndex = 17
        Me.tbF2_R3_G8.TabStop = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(8, 205)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(376, 20)
        Me.Label41.TabIndex = 23
        Me.Label41.Text = "Погашение за счёт валютной выручки"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(8, 230)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(376, 20)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Валютная оговорка"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkF2_R3_G9
        '
        Me.chkF2_R3_G9.Enabled = False
        Me.chkF2_R3_G9.Location = New System.Drawing.Point(392, 230)
        Me.chkF2_R3_G9.Name = "chkF2_R3_G9"
        Me.chkF2_R3_G9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkF2_R3_G9.Size = New System.Drawing.Size(160, 24)
        Me.chkF2_R3_G9.TabIndex = 18
        Me.chkF2_R3_G9.TabStop = False
        '
        'tbR3_G7
        '
        Me.tbR3_G7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbR3_G7.Location = New System.Drawing.Point(392, 180)
        Me.tbR3_G7.Name = "tbR3_G7"
        Me.tbR3_G7.ReadOnly = True
        Me.tbR3_G7.Size = New System.Drawing.Size(248, 20)
        Me.tbR3_G7.TabIndex = 16
        Me.tbR3_G7.TabStop = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Location = New System.Drawing.Point(8, 180)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(376, 20)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "Зачисление на счета за рубежом "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(392, 155)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.ReadOnly = True
        Me.tbD_END.Size = New System.Drawing.Size(248, 20)
        Me.tbD_END.TabIndex = 15
        Me.tbD_END.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(8, 155)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(376, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Дата завершения исполнения обязательств по договору"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(392, 130)
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.ReadOnly = True
        Me.tbSUMK.Size = New System.Drawing.Size(248, 20)
        Me.tbSUMK.TabIndex = 14
        Me.tbSUMK.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(8, 130)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(376, 20)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Сумма"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKVALK
        '
        Me.tbKVALK.Location = New System.Drawing.Point(176, 105)
        Me.tbKVALK.Name = "tbKVALK"
        Me.tbKVALK.ReadOnly = True
        Me.tbKVALK.Size = New System.Drawing.Size(80, 20)
        Me.tbKVALK.TabIndex = 13
        Me.tbKVALK.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 105)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(162, 20)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Код валюты цены"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(264, 105)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(376, 20)
        Me.tbNameValw.TabIndex = 4
        Me.tbNameValw.TabStop = False
        '
        'TabRazreshenia
        '
        Me.TabRazreshenia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabRazreshenia.CausesValidation = False
        Me.TabRazreshenia.Controls.Add(Me.Label80)
        Me.TabRazreshenia.Controls.Add(Me.tbNAMES)
        Me.TabRazreshenia.Controls.Add(Me.Label44)
        Me.TabRazreshenia.Controls.Add(Me.cmbKODS)
        Me.TabRazreshenia.Controls.Add(Me.btnEdit)
        Me.TabRazreshenia.Controls.Add(Me.btnAdd)
        Me.TabRazreshenia.Controls.Add(Me.gridRAZRESH)
        Me.TabRazreshenia.Controls.Add(Me.tbDEND)
        Me.TabRazreshenia.Controls.Add(Me.tbSUM_RAZR)
        Me.TabRazreshenia.Controls.Add(Me.tbD_RAZR)
        Me.TabRazreshenia.Controls.Add(Me.tbN_RAZR)
        Me.TabRazreshenia.Controls.Add(Me.Label48)
        Me.TabRazreshenia.Controls.Add(Me.Label47)
        Me.TabRazreshenia.Controls.Add(Me.Label46)
        Me.TabRazreshenia.Controls.Add(Me.Label45)
        Me.TabRazreshenia.Controls.Add(Me.btnDel)
        Me.TabRazreshenia.Controls.Add(Me.cmbVALK4)
        Me.TabRazreshenia.Controls.Add(Me.cmbNameVALK4)
        Me.TabRazreshenia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabRazreshenia.Location = New System.Drawing.Point(4, 127)
        Me.TabRazreshenia.Name = "TabRazreshenia"
        Me.TabRazreshenia.Size = New System.Drawing.Size(648, 343)
        Me.TabRazreshenia.TabIndex = 3
        Me.TabRazreshenia.Text = "4. Информация о разрешениях"
        Me.TabRazreshenia.Visible = False
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.Location = New System.Drawing.Point(8, 5)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(250, 20)
        Me.Label80.TabIndex = 15
        Me.Label80.Text = "Код валюты цены кредитного договора"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMES
        '
        Me.tbNAMES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMES.Enabled = False
        Me.tbNAMES.Location = New System.Drawing.Point(341, 105)
        Me.tbNAMES.Name = "tbNAMES"
        Me.tbNAMES.Size = New System.Drawing.Size(297, 20)
        Me.tbNAMES.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Location = New System.Drawing.Point(8, 105)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(250, 20)
        Me.Label44.TabIndex = 13
        Me.Label44.Text = "Код страны"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS
        '
        Me.cmbKODS.Location = New System.Drawing.Point(264, 105)
        Me.cmbKODS.MaxLength = 3
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(71, 21)
        Me.cmbKODS.TabIndex = 5
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(605, 182)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 9
        Me.TTKodUsl.SetToolTip(Me.btnEdit, "Изменить")
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(605, 153)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 8
        Me.TTKodUsl.SetToolTip(Me.btnAdd, "Добавить")
        '
        'gridRAZRESH
        '
        Me.gridRAZRESH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridRAZRESH.CaptionVisible = False
        Me.gridRAZRESH.DataMember = ""
        Me.gridRAZRESH.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridRAZRESH.Location = New System.Drawing.Point(6, 153)
        Me.gridRAZRESH.Name = "gridRAZRESH"
        Me.gridRAZRESH.ReadOnly = True
        Me.gridRAZRESH.Size = New System.Drawing.Size(593, 185)
        Me.gridRAZRESH.TabIndex = 8
        '
        'tbDEND
        '
        Me.tbDEND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDEND.Location = New System.Drawing.Point(264, 130)
        Me.tbDEND.MaxLength = 10
        Me.tbDEND.Name = "tbDEND"
        Me.tbDEND.Size = New System.Drawing.Size(165, 20)
        Me.tbDEND.TabIndex = 7
        '
        'tbSUM_RAZR
        '
        Me.tbSUM_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_RAZR.Location = New System.Drawing.Point(264, 80)
        Me.tbSUM_RAZR.MaxLength = 20
        Me.tbSUM_RAZR.Name = "tbSUM_RAZR"
        Me.tbSUM_RAZR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_RAZR.Size = New System.Drawing.Size(165, 20)
        Me.tbSUM_RAZR.TabIndex = 4
        '
        'tbD_RAZR
        '
        Me.tbD_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_RAZR.Location = New System.Drawing.Point(264, 55)
        Me.tbD_RAZR.MaxLength = 10
        Me.tbD_RAZR.Name = "tbD_RAZR"
        Me.tbD_RAZR.Size = New System.Drawing.Size(165, 20)
        Me.tbD_RAZR.TabIndex = 3
        '
        'tbN_RAZR
        '
        Me.tbN_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_RAZR.Location = New System.Drawing.Point(264, 30)
        Me.tbN_RAZR.MaxLength = 100
        Me.tbN_RAZR.Name = "tbN_RAZR"
        Me.tbN_RAZR.Size = New System.Drawing.Size(373, 20)
        Me.tbN_RAZR.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(8, 130)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(250, 20)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Срок окончания действия разрешения"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Location = New System.Drawing.Point(8, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(250, 20)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "Сумма"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Location = New System.Drawing.Point(8, 55)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(250, 20)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Дата"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(8, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(250, 20)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Номер"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel.Location = New System.Drawing.Point(605, 211)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(32, 23)
        Me.btnDel.TabIndex = 10
        Me.TTKodUsl.SetToolTip(Me.btnDel, "Удалить")
        '
        'cmbVALK4
        '
        Me.cmbVALK4.Location = New System.Drawing.Point(264, 5)
        Me.cmbVALK4.MaxLength = 3
        Me.cmbVALK4.Name = "cmbVALK4"
        Me.cmbVALK4.Size = New System.Drawing.Size(71, 21)
        Me.cmbVALK4.TabIndex = 0
        '
        'cmbNameVALK4
        '
        Me.cmbNameVALK4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK4.Location = New System.Drawing.Point(341, 5)
        Me.cmbNameVALK4.Name = "cmbNameVALK4"
        Me.cmbNameVALK4.Size = New System.Drawing.Size(297, 21)
        Me.cmbNameVALK4.TabIndex = 1
        Me.cmbNameVALK4.TabStop = False
        '
        'TabDopInformation
        '
        Me.TabDopInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInformation.CausesValidation = False
        Me.TabDopInformation.Controls.Add(Me.BtnPS_MOD)
        Me.TabDopInformation.Controls.Add(Me.GroupBox8)
        Me.TabDopInformation.Controls.Add(Me.Label23)
        Me.TabDopInformation.Controls.Add(Me.tbN_PS_MOD)
        Me.TabDopInformation.Controls.Add(Me.Label22)
        Me.TabDopInformation.Controls.Add(Me.GroupBox4)
        Me.TabDopInformation.Controls.Add(Me.GroupBox3)
        Me.TabDopInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabDopInformation.Location = New System.Drawing.Point(4, 127)
        Me.TabDopInformation.Name = "TabDopInformation"
        Me.TabDopInformation.Size = New System.Drawing.Size(648, 343)
        Me.TabDopInformation.TabIndex = 4
        Me.TabDopInformation.Text = "5. Справочная информация"
        Me.TabDopInformation.Visible = False
        '
        'BtnPS_MOD
        '
        Me.BtnPS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnPS_MOD.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnPS_MOD.Location = New System.Drawing.Point(15, 244)
        Me.BtnPS_MOD.Name = "BtnPS_MOD"
        Me.BtnPS_MOD.Size = New System.Drawing.Size(618, 21)
        Me.BtnPS_MOD.TabIndex = 40
        Me.BtnPS_MOD.Text = "Переоформления паспорта сделки"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.tbPRIM)
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(632, 48)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Особые отметки банка"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 19)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(616, 20)
        Me.tbPRIM.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(16, 138)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(352, 20)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Дата переоформления паспорта сделки"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_MOD
        '
        Me.tbN_PS_MOD.Location = New System.Drawing.Point(376, 114)
        Me.tbN_PS_MOD.MaxLength = 3
        Me.tbN_PS_MOD.Name = "tbN_PS_MOD"
        Me.tbN_PS_MOD.ReadOnly = True
        Me.tbN_PS_MOD.Size = New System.Drawing.Size(56, 20)
        Me.tbN_PS_MOD.TabIndex = 4
        Me.tbN_PS_MOD.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(16, 114)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(352, 20)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Номер переоформления паспорта сделки"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label86)
        Me.GroupBox4.Controls.Add(Me.tbD_CLOSE_DR)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.tbN_PS_DR)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(632, 78)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Сведения о паспорте сделки,  ранее оформленном в другом уполномоченном банке"
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.Silver
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.Location = New System.Drawing.Point(8, 22)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(352, 20)
        Me.Label86.TabIndex = 12
        Me.Label86.Text = "Номер паспорта сделки"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CLOSE_DR
        '
        Me.tbD_CLOSE_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_CLOSE_DR.Enabled = False
        Me.tbD_CLOSE_DR.Location = New System.Drawing.Point(368, 47)
        Me.tbD_CLOSE_DR.MaxLength = 10
        Me.tbD_CLOSE_DR.Name = "tbD_CLOSE_DR"
        Me.tbD_CLOSE_DR.Size = New System.Drawing.Size(256, 20)
        Me.tbD_CLOSE_DR.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 47)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(352, 20)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "Дата закрытия паспорта сделки"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_DR.Location = New System.Drawing.Point(368, 22)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.Size = New System.Drawing.Size(256, 20)
        Me.tbN_PS_DR.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbD_SIGN_PEREOF)
        Me.GroupBox3.Controls.Add(Me.lbN_PS_MOD)
        Me.GroupBox3.Controls.Add(Me.tbD_PS_MOD)
        Me.GroupBox3.Controls.Add(Me.Label87)
        Me.GroupBox3.Controls.Add(Me.Label85)
        Me.GroupBox3.Controls.Add(Me.tbD_PRED_PEREOF)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(632, 176)
        Me.GroupBox3.TabIndex = 41
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Сведения о переоформлениях паспорта сделки"
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(368, 66)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.ReadOnly = True
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(256, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 39
        Me.tbD_SIGN_PEREOF.TabStop = False
        '
        'lbN_PS_MOD
        '
        Me.lbN_PS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbN_PS_MOD.Location = New System.Drawing.Point(430, 21)
        Me.lbN_PS_MOD.Name = "lbN_PS_MOD"
        Me.lbN_PS_MOD.Size = New System.Drawing.Size(115, 20)
        Me.lbN_PS_MOD.TabIndex = 10
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(368, 42)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.ReadOnly = True
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(256, 20)
        Me.tbD_PS_MOD.TabIndex = 5
        Me.tbD_PS_MOD.TabStop = False
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.Silver
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.Location = New System.Drawing.Point(8, 66)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(352, 32)
        Me.Label87.TabIndex = 38
        Me.Label87.Text = "Дата подписания документа-основания для переоформления паспорта сделки"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Silver
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(8, 106)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(352, 32)
        Me.Label85.TabIndex = 11
        Me.Label85.Text = "Дата представления документов для переоформления паспорта сделки"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(368, 106)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.ReadOnly = True
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(256, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 6
        Me.tbD_PRED_PEREOF.TabStop = False
        '
        'TabPaymentCredit
        '
        Me.TabPaymentCredit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R61_G4)
        Me.TabPaymentCredit.Controls.Add(Me.Label53)
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R61_G3)
        Me.TabPaymentCredit.Controls.Add(Me.Label52)
        Me.TabPaymentCredit.Controls.Add(Me.cmbF2_R61_G2)
        Me.TabPaymentCredit.Controls.Add(Me.Label51)
        Me.TabPaymentCredit.Controls.Add(Me.tbF2_R61_G1)
        Me.TabPaymentCredit.Controls.Add(Me.Label50)
        Me.TabPaymentCredit.Controls.Add(Me.Label49)
        Me.TabPaymentCredit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPaymentCredit.Location = New System.Drawing.Point(4, 127)
        Me.TabPaymentCredit.Name = "TabPaymentCredit"
        Me.TabPaymentCredit.Size = New System.Drawing.Size(648, 343)
        Me.TabPaymentCredit.TabIndex = 7
        Me.TabPaymentCredit.Text = "6.1. Платежи"
        Me.TabPaymentCredit.ToolTipText = "Процентные и иные платежи, предусмотренные кредитным договором"
        '
        'tbF2_R61_G4
        '
        Me.tbF2_R61_G4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G4.Location = New System.Drawing.Point(359, 140)
        Me.tbF2_R61_G4.MaxLength = 250
        Me.tbF2_R61_G4.Name = "tbF2_R61_G4"
        Me.tbF2_R61_G4.Size = New System.Drawing.Size(281, 20)
        Me.tbF2_R61_G4.TabIndex = 8
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.Location = New System.Drawing.Point(8, 140)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(345, 32)
        Me.Label53.TabIndex = 7
        Me.Label53.Text = "Размер процентной надбавки (дополнительных платежей) к базовой процентной ставке," & _
            " % годовых"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R61_G3
        '
        Me.tbF2_R61_G3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G3.Location = New System.Drawing.Point(8, 115)
        Me.tbF2_R61_G3.MaxLength = 3000
        Me.tbF2_R61_G3.Name = "tbF2_R61_G3"
        Me.tbF2_R61_G3.Size = New System.Drawing.Size(632, 20)
        Me.tbF2_R61_G3.TabIndex = 6
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.Location = New System.Drawing.Point(8, 90)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(632, 20)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "Другие методы определения процентной ставки"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbF2_R61_G2
        '
        Me.cmbF2_R61_G2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbF2_R61_G2.Location = New System.Drawing.Point(359, 65)
        Me.cmbF2_R61_G2.MaxLength = 6
        Me.cmbF2_R61_G2.Name = "cmbF2_R61_G2"
        Me.cmbF2_R61_G2.Size = New System.Drawing.Size(281, 21)
        Me.cmbF2_R61_G2.TabIndex = 4
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Location = New System.Drawing.Point(8, 65)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(345, 21)
        Me.Label51.TabIndex = 3
        Me.Label51.Text = "Код ставки ""ЛИБОР"""
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R61_G1
        '
        Me.tbF2_R61_G1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G1.Location = New System.Drawing.Point(359, 40)
        Me.tbF2_R61_G1.MaxLength = 250
        Me.tbF2_R61_G1.Name = "tbF2_R61_G1"
        Me.tbF2_R61_G1.Size = New System.Drawing.Size(281, 20)
        Me.tbF2_R61_G1.TabIndex = 2
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.Location = New System.Drawing.Point(8, 40)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(345, 20)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "Фиксированный размер процентной ставки, % годовых"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label49.Location = New System.Drawing.Point(0, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(648, 32)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Процентные и иные платежи, предусмотренные кредитным договором  (без учёта платеже" & _
            "й в погашение основного долга)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabZadolgnost
        '
        Me.TabZadolgnost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabZadolgnost.Controls.Add(Me.tbF2_R62_G3_DATE)
        Me.TabZadolgnost.Controls.Add(Me.Label89)
        Me.TabZadolgnost.Controls.Add(Me.Label83)
        Me.TabZadolgnost.Controls.Add(Me.cmbF2_R62_G1)
        Me.TabZadolgnost.Controls.Add(Me.tbF2_R62_G2)
        Me.TabZadolgnost.Controls.Add(Me.Label57)
        Me.TabZadolgnost.Controls.Add(Me.tbNAMEV)
        Me.TabZadolgnost.Controls.Add(Me.Label55)
        Me.TabZadolgnost.Controls.Add(Me.Label54)
        Me.TabZadolgnost.Controls.Add(Me.PnlZadol)
        Me.TabZadolgnost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabZadolgnost.Location = New System.Drawing.Point(4, 127)
        Me.TabZadolgnost.Name = "TabZadolgnost"
        Me.TabZadolgnost.Size = New System.Drawing.Size(648, 343)
        Me.TabZadolgnost.TabIndex = 8
        Me.TabZadolgnost.Text = "6.2. Сумма задолженности"
        '
        'tbF2_R62_G3_DATE
        '
        Me.tbF2_R62_G3_DATE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R62_G3_DATE.Location = New System.Drawing.Point(544, 88)
        Me.tbF2_R62_G3_DATE.MaxLength = 10
        Me.tbF2_R62_G3_DATE.Name = "tbF2_R62_G3_DATE"
        Me.tbF2_R62_G3_DATE.Size = New System.Drawing.Size(96, 20)
        Me.tbF2_R62_G3_DATE.TabIndex = 3
        Me.TTKodUsl.SetToolTip(Me.tbF2_R62_G3_DATE, "Дата, на которую указывается задолженность по основному долгу")
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Silver
        Me.Label89.Location = New System.Drawing.Point(8, 88)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(528, 20)
        Me.Label89.TabIndex = 41
        Me.Label89.Text = "Дата, по состоянию на которую указывается задолженность по основному долгу"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label83
        '
        Me.Label83.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label83.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label83.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label83.Location = New System.Drawing.Point(0, 120)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(648, 32)
        Me.Label83.TabIndex = 35
        Me.Label83.Text = "Списание текущей задолженности, начисление начальной задолженности в случаях изме" & _
            "нения кода валюты цены кредитного договора"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbF2_R62_G1
        '
        Me.cmbF2_R62_G1.Location = New System.Drawing.Point(233, 40)
        Me.cmbF2_R62_G1.MaxLength = 3
        Me.cmbF2_R62_G1.Name = "cmbF2_R62_G1"
        Me.cmbF2_R62_G1.Size = New System.Drawing.Size(87, 21)
        Me.cmbF2_R62_G1.TabIndex = 1
        '
        'tbF2_R62_G2
        '
        Me.tbF2_R62_G2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R62_G2.Location = New System.Drawing.Point(233, 65)
        Me.tbF2_R62_G2.MaxLength = 20
        Me.tbF2_R62_G2.Name = "tbF2_R62_G2"
        Me.tbF2_R62_G2.Size = New System.Drawing.Size(407, 20)
        Me.tbF2_R62_G2.TabIndex = 2
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.Location = New System.Drawing.Point(8, 65)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(219, 20)
        Me.Label57.TabIndex = 10
        Me.Label57.Text = "Сумма"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMEV
        '
        Me.tbNAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEV.Location = New System.Drawing.Point(326, 40)
        Me.tbNAMEV.Name = "tbNAMEV"
        Me.tbNAMEV.ReadOnly = True
        Me.tbNAMEV.Size = New System.Drawing.Size(314, 20)
        Me.tbNAMEV.TabIndex = 1
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.Location = New System.Drawing.Point(8, 40)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(219, 21)
        Me.Label55.TabIndex = 7
        Me.Label55.Text = "Код и наименование валюты цены"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label54.Location = New System.Drawing.Point(0, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(648, 32)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Сумма задолженности по основному долгу на дату, предшествующую дате представления" & _
            " резидентом в уполномоченный банк паспорта сделки для подписания, в единицах вал" & _
            "юты цены кредитного договора"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PnlZadol
        '
        Me.PnlZadol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlZadol.Controls.Add(Me.gridZADOL)
        Me.PnlZadol.Controls.Add(Me.btnDelZadol)
        Me.PnlZadol.Controls.Add(Me.btnEditZadol)
        Me.PnlZadol.Controls.Add(Me.btnAddZadol)
        Me.PnlZadol.Location = New System.Drawing.Point(0, 128)
        Me.PnlZadol.Name = "PnlZadol"
        Me.PnlZadol.Size = New System.Drawing.Size(640, 200)
        Me.PnlZadol.TabIndex = 40
        '
        'gridZADOL
        '
        Me.gridZADOL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZADOL.CaptionVisible = False
        Me.gridZADOL.DataMember = ""
        Me.gridZADOL.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridZADOL.Location = New System.Drawing.Point(8, 32)
        Me.gridZADOL.Name = "gridZADOL"
        Me.gridZADOL.ReadOnly = True
        Me.gridZADOL.Size = New System.Drawing.Size(593, 168)
        Me.gridZADOL.TabIndex = 42
        Me.gridZADOL.TabStop = False
        '
        'btnDelZadol
        '
        Me.btnDelZadol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelZadol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelZadol.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDelZadol.Location = New System.Drawing.Point(608, 90)
        Me.btnDelZadol.Name = "btnDelZadol"
        Me.btnDelZadol.Size = New System.Drawing.Size(32, 23)
        Me.btnDelZadol.TabIndex = 41
        Me.TTKodUsl.SetToolTip(Me.btnDelZadol, "Удалить")
        '
        'btnEditZadol
        '
        Me.btnEditZadol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditZadol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditZadol.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditZadol.Location = New System.Drawing.Point(608, 61)
        Me.btnEditZadol.Name = "btnEditZadol"
        Me.btnEditZadol.Size = New System.Drawing.Size(32, 23)
        Me.btnEditZadol.TabIndex = 40
        Me.TTKodUsl.SetToolTip(Me.btnEditZadol, "Изменить")
        '
        'btnAddZadol
        '
        Me.btnAddZadol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddZadol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddZadol.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddZadol.Location = New System.Drawing.Point(608, 32)
        Me.btnAddZadol.Name = "btnAddZadol"
        Me.btnAddZadol.Size = New System.Drawing.Size(32, 23)
        Me.btnAddZadol.TabIndex = 39
        Me.TTKodUsl.SetToolTip(Me.btnAddZadol, "Добавить")
        '
        'TabGrafPayment
        '
        Me.TabGrafPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabGrafPayment.Controls.Add(Me.cmbNameVALK63)
        Me.TabGrafPayment.Controls.Add(Me.CmbVALK63)
        Me.TabGrafPayment.Controls.Add(Me.Label79)
        Me.TabGrafPayment.Controls.Add(Me.tbSUMP)
        Me.TabGrafPayment.Controls.Add(Me.Label61)
        Me.TabGrafPayment.Controls.Add(Me.tbD_PLAT)
        Me.TabGrafPayment.Controls.Add(Me.Label60)
        Me.TabGrafPayment.Controls.Add(Me.Label59)
        Me.TabGrafPayment.Controls.Add(Me.btnDel63)
        Me.TabGrafPayment.Controls.Add(Me.btnEdit63)
        Me.TabGrafPayment.Controls.Add(Me.btnAdd63)
        Me.TabGrafPayment.Controls.Add(Me.gridGRAF_PLAT)
        Me.TabGrafPayment.Controls.Add(Me.Label58)
        Me.TabGrafPayment.Controls.Add(Me.tbF2_R63_USL)
        Me.TabGrafPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabGrafPayment.Location = New System.Drawing.Point(4, 127)
        Me.TabGrafPayment.Name = "TabGrafPayment"
        Me.TabGrafPayment.Size = New System.Drawing.Size(648, 343)
        Me.TabGrafPayment.TabIndex = 9
        Me.TabGrafPayment.Text = "6.3.  График платежей"
        '
        'cmbNameVALK63
        '
        Me.cmbNameVALK63.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK63.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK63.Location = New System.Drawing.Point(330, 40)
        Me.cmbNameVALK63.Name = "cmbNameVALK63"
        Me.cmbNameVALK63.Size = New System.Drawing.Size(311, 21)
        Me.cmbNameVALK63.TabIndex = 35
        Me.cmbNameVALK63.TabStop = False
        '
        'CmbVALK63
        '
        Me.CmbVALK63.Location = New System.Drawing.Point(262, 40)
        Me.CmbVALK63.MaxLength = 3
        Me.CmbVALK63.Name = "CmbVALK63"
        Me.CmbVALK63.Size = New System.Drawing.Size(62, 21)
        Me.CmbVALK63.TabIndex = 33
        '
        'Label79
        '
        Me.Label79.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label79.BackColor = System.Drawing.Color.Silver
        Me.Label79.Location = New System.Drawing.Point(8, 315)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(106, 20)
        Me.Label79.TabIndex = 32
        Me.Label79.Text = "Особые условия"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMP
        '
        Me.tbSUMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMP.Location = New System.Drawing.Point(262, 90)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUMP.Size = New System.Drawing.Size(161, 20)
        Me.tbSUMP.TabIndex = 2
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.Location = New System.Drawing.Point(8, 90)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(248, 20)
        Me.Label61.TabIndex = 17
        Me.Label61.Text = "Сумма"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PLAT
        '
        Me.tbD_PLAT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PLAT.Location = New System.Drawing.Point(262, 65)
        Me.tbD_PLAT.MaxLength = 10
        Me.tbD_PLAT.Name = "tbD_PLAT"
        Me.tbD_PLAT.Size = New System.Drawing.Size(161, 20)
        Me.tbD_PLAT.TabIndex = 1
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Location = New System.Drawing.Point(8, 65)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(248, 20)
        Me.Label60.TabIndex = 15
        Me.Label60.Text = "Дата"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(8, 40)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(248, 20)
        Me.Label59.TabIndex = 13
        Me.Label59.Text = "Код валюты цены кредитного договора"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDel63
        '
        Me.btnDel63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel63.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel63.Location = New System.Drawing.Point(608, 173)
        Me.btnDel63.Name = "btnDel63"
        Me.btnDel63.Size = New System.Drawing.Size(32, 23)
        Me.btnDel63.TabIndex = 5
        Me.TTKodUsl.SetToolTip(Me.btnDel63, "Удалить")
        '
        'btnEdit63
        '
        Me.btnEdit63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit63.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit63.Location = New System.Drawing.Point(609, 144)
        Me.btnEdit63.Name = "btnEdit63"
        Me.btnEdit63.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit63.TabIndex = 4
        Me.TTKodUsl.SetToolTip(Me.btnEdit63, "Изменить")
        '
        'btnAdd63
        '
        Me.btnAdd63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd63.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd63.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd63.Location = New System.Drawing.Point(609, 115)
        Me.btnAdd63.Name = "btnAdd63"
        Me.btnAdd63.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd63.TabIndex = 3
        Me.TTKodUsl.SetToolTip(Me.btnAdd63, "Добавить")
        '
        'gridGRAF_PLAT
        '
        Me.gridGRAF_PLAT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridGRAF_PLAT.CaptionText = "Суммы платежей по датам их осуществления"
        Me.gridGRAF_PLAT.DataMember = ""
        Me.gridGRAF_PLAT.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridGRAF_PLAT.Location = New System.Drawing.Point(8, 115)
        Me.gridGRAF_PLAT.Name = "gridGRAF_PLAT"
        Me.gridGRAF_PLAT.ReadOnly = True
        Me.gridGRAF_PLAT.Size = New System.Drawing.Size(595, 194)
        Me.gridGRAF_PLAT.TabIndex = 9
        Me.gridGRAF_PLAT.TabStop = False
        '
        'Label58
        '
        Me.Label58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label58.Location = New System.Drawing.Point(0, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(648, 32)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "Описание графика платежей, начиная с даты представления резидентом в уполномоченн" & _
            "ый банк паспорта сделки на оформление"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbF2_R63_USL
        '
        Me.tbF2_R63_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R63_USL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF2_R63_USL.Location = New System.Drawing.Point(120, 315)
        Me.tbF2_R63_USL.MaxLength = 3000
        Me.tbF2_R63_USL.Name = "tbF2_R63_USL"
        Me.tbF2_R63_USL.Size = New System.Drawing.Size(516, 20)
        Me.tbF2_R63_USL.TabIndex = 6
        '
        'TabGRAF_VOZVRAT
        '
        Me.TabGRAF_VOZVRAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.cmbNameVALK64)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.cmbVALK64)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label78)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.btnDel64)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.btnEdit64)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.btnAdd64)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.gridGRAF_VOZVR)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbSUM_PROC)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbD_PROC)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbSUM_VOZV)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbD_VOZV)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label73)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label72)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label71)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label70)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label69)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.Label63)
        Me.TabGRAF_VOZVRAT.Controls.Add(Me.tbF2_R64_USL)
        Me.TabGRAF_VOZVRAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabGRAF_VOZVRAT.Location = New System.Drawing.Point(4, 127)
        Me.TabGRAF_VOZVRAT.Name = "TabGRAF_VOZVRAT"
        Me.TabGRAF_VOZVRAT.Size = New System.Drawing.Size(648, 343)
        Me.TabGRAF_VOZVRAT.TabIndex = 10
        Me.TabGRAF_VOZVRAT.Text = "6.4. График возвратов"
        '
        'cmbNameVALK64
        '
        Me.cmbNameVALK64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK64.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK64.Location = New System.Drawing.Point(328, 40)
        Me.cmbNameVALK64.Name = "cmbNameVALK64"
        Me.cmbNameVALK64.Size = New System.Drawing.Size(312, 21)
        Me.cmbNameVALK64.TabIndex = 34
        Me.cmbNameVALK64.TabStop = False
        '
        'cmbVALK64
        '
        Me.cmbVALK64.Location = New System.Drawing.Point(263, 40)
        Me.cmbVALK64.MaxLength = 3
        Me.cmbVALK64.Name = "cmbVALK64"
        Me.cmbVALK64.Size = New System.Drawing.Size(60, 21)
        Me.cmbVALK64.TabIndex = 33
        '
        'Label78
        '
        Me.Label78.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label78.BackColor = System.Drawing.Color.Silver
        Me.Label78.Location = New System.Drawing.Point(8, 315)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(122, 20)
        Me.Label78.TabIndex = 31
        Me.Label78.Text = "Особые условия"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDel64
        '
        Me.btnDel64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel64.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel64.Location = New System.Drawing.Point(608, 223)
        Me.btnDel64.Name = "btnDel64"
        Me.btnDel64.Size = New System.Drawing.Size(32, 23)
        Me.btnDel64.TabIndex = 7
        Me.TTKodUsl.SetToolTip(Me.btnDel64, "Удалить")
        '
        'btnEdit64
        '
        Me.btnEdit64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit64.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit64.Location = New System.Drawing.Point(608, 194)
        Me.btnEdit64.Name = "btnEdit64"
        Me.btnEdit64.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit64.TabIndex = 6
        Me.TTKodUsl.SetToolTip(Me.btnEdit64, "Изменить")
        '
        'btnAdd64
        '
        Me.btnAdd64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd64.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd64.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd64.Location = New System.Drawing.Point(608, 165)
        Me.btnAdd64.Name = "btnAdd64"
        Me.btnAdd64.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd64.TabIndex = 5
        Me.TTKodUsl.SetToolTip(Me.btnAdd64, "Добавить")
        '
        'gridGRAF_VOZVR
        '
        Me.gridGRAF_VOZVR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridGRAF_VOZVR.CaptionText = "Суммы платежей по датам их осуществления"
        Me.gridGRAF_VOZVR.DataMember = ""
        Me.gridGRAF_VOZVR.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridGRAF_VOZVR.Location = New System.Drawing.Point(8, 165)
        Me.gridGRAF_VOZVR.Name = "gridGRAF_VOZVR"
        Me.gridGRAF_VOZVR.ReadOnly = True
        Me.gridGRAF_VOZVR.Size = New System.Drawing.Size(594, 144)
        Me.gridGRAF_VOZVR.TabIndex = 30
        Me.gridGRAF_VOZVR.TabStop = False
        '
        'tbSUM_PROC
        '
        Me.tbSUM_PROC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_PROC.Location = New System.Drawing.Point(263, 140)
        Me.tbSUM_PROC.MaxLength = 20
        Me.tbSUM_PROC.Name = "tbSUM_PROC"
        Me.tbSUM_PROC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_PROC.Size = New System.Drawing.Size(160, 20)
        Me.tbSUM_PROC.TabIndex = 4
        '
        'tbD_PROC
        '
        Me.tbD_PROC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PROC.Location = New System.Drawing.Point(263, 115)
        Me.tbD_PROC.MaxLength = 10
        Me.tbD_PROC.Name = "tbD_PROC"
        Me.tbD_PROC.Size = New System.Drawing.Size(160, 20)
        Me.tbD_PROC.TabIndex = 3
        '
        'tbSUM_VOZV
        '
        Me.tbSUM_VOZV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_VOZV.Location = New System.Drawing.Point(263, 90)
        Me.tbSUM_VOZV.MaxLength = 20
        Me.tbSUM_VOZV.Name = "tbSUM_VOZV"
        Me.tbSUM_VOZV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_VOZV.Size = New System.Drawing.Size(160, 20)
        Me.tbSUM_VOZV.TabIndex = 2
        '
        'tbD_VOZV
        '
        Me.tbD_VOZV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_VOZV.Location = New System.Drawing.Point(263, 65)
        Me.tbD_VOZV.MaxLength = 10
        Me.tbD_VOZV.Name = "tbD_VOZV"
        Me.tbD_VOZV.Size = New System.Drawing.Size(160, 20)
        Me.tbD_VOZV.TabIndex = 1
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
        Me.Label73.Location = New System.Drawing.Point(8, 140)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(248, 20)
        Me.Label73.TabIndex = 25
        Me.Label73.Text = "Сумма (в счёт процентных платежей)"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.Location = New System.Drawing.Point(8, 115)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(248, 20)
        Me.Label72.TabIndex = 24
        Me.Label72.Text = "Дата (в счёт процентных платежей)"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.Location = New System.Drawing.Point(8, 90)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(248, 20)
        Me.Label71.TabIndex = 23
        Me.Label71.Text = "Сумма (в погашение основного долга)"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Location = New System.Drawing.Point(8, 65)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(248, 20)
        Me.Label70.TabIndex = 22
        Me.Label70.Text = "Дата (в погашение основного долга)"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Location = New System.Drawing.Point(8, 40)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(248, 21)
        Me.Label69.TabIndex = 14
        Me.Label69.Text = "Код валюты цены кредитного договора"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label63.Location = New System.Drawing.Point(0, 0)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(648, 32)
        Me.Label63.TabIndex = 0
        Me.Label63.Text = "Описание графика платежей по возврату заемных средств, начиная с даты представлен" & _
            "ия резидентом в уполномоченный банк паспорта сделки на оформление"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbF2_R64_USL
        '
        Me.tbF2_R64_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R64_USL.Location = New System.Drawing.Point(136, 315)
        Me.tbF2_R64_USL.MaxLength = 3000
        Me.tbF2_R64_USL.Name = "tbF2_R64_USL"
        Me.tbF2_R64_USL.Size = New System.Drawing.Size(504, 20)
        Me.tbF2_R64_USL.TabIndex = 8
        '
        'TabInOrganization
        '
        Me.TabInOrganization.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabInOrganization.Controls.Add(Me.chkF2_R65_KRED)
        Me.TabInOrganization.Controls.Add(Me.chkF2_R65_DMFO)
        Me.TabInOrganization.Controls.Add(Me.chkF2_R65_MB)
        Me.TabInOrganization.Controls.Add(Me.chkF2_R65_EBRR)
        Me.TabInOrganization.Controls.Add(Me.chkF2_R65_MFK)
        Me.TabInOrganization.Controls.Add(Me.Label67)
        Me.TabInOrganization.Controls.Add(Me.Label64)
        Me.TabInOrganization.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabInOrganization.Location = New System.Drawing.Point(4, 127)
        Me.TabInOrganization.Name = "TabInOrganization"
        Me.TabInOrganization.Size = New System.Drawing.Size(648, 343)
        Me.TabInOrganization.TabIndex = 11
        Me.TabInOrganization.Text = "6.5. Отметка о принадлежности  ин. кредитора к международной фин. организации"
        '
        'chkF2_R65_KRED
        '
        Me.chkF2_R65_KRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF2_R65_KRED.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R65_KRED.Location = New System.Drawing.Point(8, 130)
        Me.chkF2_R65_KRED.Name = "chkF2_R65_KRED"
        Me.chkF2_R65_KRED.Size = New System.Drawing.Size(632, 20)
        Me.chkF2_R65_KRED.TabIndex = 6
        Me.chkF2_R65_KRED.Text = "   Кредиторы, не являющиеся международными финансовыми организациями"
        Me.chkF2_R65_KRED.UseVisualStyleBackColor = False
        '
        'chkF2_R65_DMFO
        '
        Me.chkF2_R65_DMFO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF2_R65_DMFO.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R65_DMFO.Location = New System.Drawing.Point(8, 105)
        Me.chkF2_R65_DMFO.Name = "chkF2_R65_DMFO"
        Me.chkF2_R65_DMFO.Size = New System.Drawing.Size(632, 20)
        Me.chkF2_R65_DMFO.TabIndex = 5
        Me.chkF2_R65_DMFO.Text = "   Другие международные финансовые организации"
        Me.chkF2_R65_DMFO.UseVisualStyleBackColor = False
        '
        'chkF2_R65_MB
        '
        Me.chkF2_R65_MB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF2_R65_MB.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R65_MB.Location = New System.Drawing.Point(8, 80)
        Me.chkF2_R65_MB.Name = "chkF2_R65_MB"
        Me.chkF2_R65_MB.Size = New System.Drawing.Size(632, 20)
        Me.chkF2_R65_MB.TabIndex = 4
        Me.chkF2_R65_MB.Text = "   Мировой банк"
        Me.chkF2_R65_MB.UseVisualStyleBackColor = False
        '
        'chkF2_R65_EBRR
        '
        Me.chkF2_R65_EBRR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF2_R65_EBRR.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R65_EBRR.Location = New System.Drawing.Point(8, 55)
        Me.chkF2_R65_EBRR.Name = "chkF2_R65_EBRR"
        Me.chkF2_R65_EBRR.Size = New System.Drawing.Size(632, 20)
        Me.chkF2_R65_EBRR.TabIndex = 3
        Me.chkF2_R65_EBRR.Text = "   ЕБРР"
        Me.chkF2_R65_EBRR.UseVisualStyleBackColor = False
        '
        'chkF2_R65_MFK
        '
        Me.chkF2_R65_MFK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF2_R65_MFK.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R65_MFK.Location = New System.Drawing.Point(8, 30)
        Me.chkF2_R65_MFK.Name = "chkF2_R65_MFK"
        Me.chkF2_R65_MFK.Size = New System.Drawing.Size(632, 20)
        Me.chkF2_R65_MFK.TabIndex = 2
        Me.chkF2_R65_MFK.Text = "   Международная финансовая корпорация"
        Me.chkF2_R65_MFK.UseVisualStyleBackColor = False
        '
        'Label67
        '
        Me.Label67.Location = New System.Drawing.Point(8, 32)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(240, 20)
        Me.Label67.TabIndex = 1
        '
        'Label64
        '
        Me.Label64.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label64.Location = New System.Drawing.Point(0, 0)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(648, 24)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "Отметка о принадлежности иностранного кредитора к международной финансовой органи" & _
            "зации"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabLabelInvestirovanie
        '
        Me.TabLabelInvestirovanie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabLabelInvestirovanie.Controls.Add(Me.tbF2_R67_SUM)
        Me.TabLabelInvestirovanie.Controls.Add(Me.Label68)
        Me.TabLabelInvestirovanie.Controls.Add(Me.chkF2_R66_INVEST)
        Me.TabLabelInvestirovanie.Controls.Add(Me.Label66)
        Me.TabLabelInvestirovanie.Controls.Add(Me.Label62)
        Me.TabLabelInvestirovanie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabLabelInvestirovanie.Location = New System.Drawing.Point(4, 127)
        Me.TabLabelInvestirovanie.Name = "TabLabelInvestirovanie"
        Me.TabLabelInvestirovanie.Size = New System.Drawing.Size(648, 343)
        Me.TabLabelInvestirovanie.TabIndex = 12
        Me.TabLabelInvestirovanie.Text = "6.6. и 6.7. Прямое инвестирование и обеспечение"
        '
        'tbF2_R67_SUM
        '
        Me.tbF2_R67_SUM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R67_SUM.Location = New System.Drawing.Point(385, 96)
        Me.tbF2_R67_SUM.MaxLength = 20
        Me.tbF2_R67_SUM.Name = "tbF2_R67_SUM"
        Me.tbF2_R67_SUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbF2_R67_SUM.Size = New System.Drawing.Size(255, 20)
        Me.tbF2_R67_SUM.TabIndex = 1
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Location = New System.Drawing.Point(8, 96)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(371, 20)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "Сумма залогового или другого обеспечения"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkF2_R66_INVEST
        '
        Me.chkF2_R66_INVEST.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R66_INVEST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R66_INVEST.Location = New System.Drawing.Point(8, 32)
        Me.chkF2_R66_INVEST.Name = "chkF2_R66_INVEST"
        Me.chkF2_R66_INVEST.Size = New System.Drawing.Size(371, 20)
        Me.chkF2_R66_INVEST.TabIndex = 0
        Me.chkF2_R66_INVEST.Text = "Отметка о наличии отношений прямого инвестирования               "
        Me.chkF2_R66_INVEST.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label66.Location = New System.Drawing.Point(0, 64)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(648, 24)
        Me.Label66.TabIndex = 1
        Me.Label66.Text = "Сумма залогового или другого обеспечения"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label62
        '
        Me.Label62.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label62.Location = New System.Drawing.Point(0, 0)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(648, 24)
        Me.Label62.TabIndex = 0
        Me.Label62.Text = "Отметка о наличии отношений прямого инвестирования"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabZAIM
        '
        Me.TabZAIM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabZAIM.Controls.Add(Me.cmbNameVALK68)
        Me.TabZAIM.Controls.Add(Me.cmbVALK68)
        Me.TabZAIM.Controls.Add(Me.btnDel68)
        Me.TabZAIM.Controls.Add(Me.btnEdit68)
        Me.TabZAIM.Controls.Add(Me.btnAdd68)
        Me.TabZAIM.Controls.Add(Me.gridZAIM)
        Me.TabZAIM.Controls.Add(Me.tbNameSTRZaim)
        Me.TabZAIM.Controls.Add(Me.tbSUM_PROCZaim)
        Me.TabZAIM.Controls.Add(Me.Label77)
        Me.TabZAIM.Controls.Add(Me.tbSUMPZaim)
        Me.TabZAIM.Controls.Add(Me.Label76)
        Me.TabZAIM.Controls.Add(Me.Label75)
        Me.TabZAIM.Controls.Add(Me.tbKODSTR)
        Me.TabZAIM.Controls.Add(Me.Label74)
        Me.TabZAIM.Controls.Add(Me.GroupBox9)
        Me.TabZAIM.Controls.Add(Me.Label65)
        Me.TabZAIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabZAIM.Location = New System.Drawing.Point(4, 127)
        Me.TabZAIM.Name = "TabZAIM"
        Me.TabZAIM.Size = New System.Drawing.Size(648, 343)
        Me.TabZAIM.TabIndex = 13
        Me.TabZAIM.Text = "6.8. Информация о кредите (займе)"
        '
        'cmbNameVALK68
        '
        Me.cmbNameVALK68.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK68.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameVALK68.Location = New System.Drawing.Point(300, 110)
        Me.cmbNameVALK68.Name = "cmbNameVALK68"
        Me.cmbNameVALK68.Size = New System.Drawing.Size(338, 21)
        Me.cmbNameVALK68.TabIndex = 33
        Me.cmbNameVALK68.TabStop = False
        '
        'cmbVALK68
        '
        Me.cmbVALK68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK68.Location = New System.Drawing.Point(232, 110)
        Me.cmbVALK68.MaxLength = 3
        Me.cmbVALK68.Name = "cmbVALK68"
        Me.cmbVALK68.Size = New System.Drawing.Size(61, 21)
        Me.cmbVALK68.TabIndex = 32
        '
        'btnDel68
        '
        Me.btnDel68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel68.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel68.Location = New System.Drawing.Point(606, 243)
        Me.btnDel68.Name = "btnDel68"
        Me.btnDel68.Size = New System.Drawing.Size(32, 23)
        Me.btnDel68.TabIndex = 5
        Me.TTKodUsl.SetToolTip(Me.btnDel68, "Удалить")
        '
        'btnEdit68
        '
        Me.btnEdit68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit68.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit68.Location = New System.Drawing.Point(606, 214)
        Me.btnEdit68.Name = "btnEdit68"
        Me.btnEdit68.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit68.TabIndex = 4
        Me.TTKodUsl.SetToolTip(Me.btnEdit68, "Изменить")
        '
        'btnAdd68
        '
        Me.btnAdd68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd68.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd68.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd68.Location = New System.Drawing.Point(606, 185)
        Me.btnAdd68.Name = "btnAdd68"
        Me.btnAdd68.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd68.TabIndex = 3
        Me.TTKodUsl.SetToolTip(Me.btnAdd68, "Добавить")
        '
        'gridZAIM
        '
        Me.gridZAIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZAIM.CaptionText = "Суммы платежей по датам их осуществления"
        Me.gridZAIM.CaptionVisible = False
        Me.gridZAIM.DataMember = ""
        Me.gridZAIM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gridZAIM.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.gridZAIM.Location = New System.Drawing.Point(8, 185)
        Me.gridZAIM.Name = "gridZAIM"
        Me.gridZAIM.ReadOnly = True
        Me.gridZAIM.Size = New System.Drawing.Size(593, 153)
        Me.gridZAIM.TabIndex = 31
        Me.gridZAIM.TabStop = False
        '
        'tbNameSTRZaim
        '
        Me.tbNameSTRZaim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameSTRZaim.Enabled = False
        Me.tbNameSTRZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNameSTRZaim.Location = New System.Drawing.Point(300, 85)
        Me.tbNameSTRZaim.Name = "tbNameSTRZaim"
        Me.tbNameSTRZaim.Size = New System.Drawing.Size(338, 20)
        Me.tbNameSTRZaim.TabIndex = 27
        '
        'tbSUM_PROCZaim
        '
        Me.tbSUM_PROCZaim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_PROCZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUM_PROCZaim.Location = New System.Drawing.Point(300, 160)
        Me.tbSUM_PROCZaim.MaxLength = 20
        Me.tbSUM_PROCZaim.Name = "tbSUM_PROCZaim"
        Me.tbSUM_PROCZaim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_PROCZaim.Size = New System.Drawing.Size(338, 20)
        Me.tbSUM_PROCZaim.TabIndex = 2
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Silver
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label77.Location = New System.Drawing.Point(8, 160)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(285, 20)
        Me.Label77.TabIndex = 25
        Me.Label77.Text = "Доля в общей сумме кредита (займа) %"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMPZaim
        '
        Me.tbSUMPZaim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMPZaim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUMPZaim.Location = New System.Drawing.Point(300, 135)
        Me.tbSUMPZaim.MaxLength = 20
        Me.tbSUMPZaim.Name = "tbSUMPZaim"
        Me.tbSUMPZaim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUMPZaim.Size = New System.Drawing.Size(338, 20)
        Me.tbSUMPZaim.TabIndex = 1
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Silver
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.Location = New System.Drawing.Point(8, 135)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(285, 20)
        Me.Label76.TabIndex = 23
        Me.Label76.Text = "Предоставляемая сумма "
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label75.Location = New System.Drawing.Point(8, 110)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(216, 21)
        Me.Label75.TabIndex = 9
        Me.Label75.Text = "Код валюты цены "
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKODSTR
        '
        Me.tbKODSTR.Enabled = False
        Me.tbKODSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKODSTR.Location = New System.Drawing.Point(232, 85)
        Me.tbKODSTR.Name = "tbKODSTR"
        Me.tbKODSTR.Size = New System.Drawing.Size(61, 20)
        Me.tbKODSTR.TabIndex = 8
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Silver
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.Location = New System.Drawing.Point(8, 85)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(216, 20)
        Me.Label74.TabIndex = 7
        Me.Label74.Text = "Код страны"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.cmbInPartner)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(630, 48)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Список иностранных контрагентов "
        '
        'cmbInPartner
        '
        Me.cmbInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInPartner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInPartner.Location = New System.Drawing.Point(8, 20)
        Me.cmbInPartner.Name = "cmbInPartner"
        Me.cmbInPartner.Size = New System.Drawing.Size(614, 21)
        Me.cmbInPartner.TabIndex = 0
        '
        'Label65
        '
        Me.Label65.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label65.Location = New System.Drawing.Point(0, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(648, 32)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "Информация о получении резидентом кредита (займа), предоставленного нерезидентами" & _
            " на синдицированной (консорциональной) основе"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabInfClosePs
        '
        Me.TabInfClosePs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabInfClosePs.CausesValidation = False
        Me.TabInfClosePs.Controls.Add(Me.cmbO_CLOSE)
        Me.TabInfClosePs.Controls.Add(Me.tbD_CLOSE)
        Me.TabInfClosePs.Controls.Add(Me.Label25)
        Me.TabInfClosePs.Controls.Add(Me.Label24)
        Me.TabInfClosePs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabInfClosePs.Location = New System.Drawing.Point(4, 127)
        Me.TabInfClosePs.Name = "TabInfClosePs"
        Me.TabInfClosePs.Size = New System.Drawing.Size(648, 343)
        Me.TabInfClosePs.TabIndex = 5
        Me.TabInfClosePs.Text = "Информация о закрытии ПС"
        Me.TabInfClosePs.Visible = False
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(8, 55)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(632, 21)
        Me.cmbO_CLOSE.TabIndex = 1
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_CLOSE.Location = New System.Drawing.Point(392, 5)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(248, 20)
        Me.tbD_CLOSE.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(8, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(632, 20)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Основание закрытия паспорта сделки"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Location = New System.Drawing.Point(8, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(376, 20)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Дата закрытия паспорта сделки"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPodpisi
        '
        Me.TabPodpisi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPodpisi.CausesValidation = False
        Me.TabPodpisi.Controls.Add(Me.GroupBox7)
        Me.TabPodpisi.Controls.Add(Me.GroupBox6)
        Me.TabPodpisi.Controls.Add(Me.GroupBox5)
        Me.TabPodpisi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPodpisi.Location = New System.Drawing.Point(4, 127)
        Me.TabPodpisi.Name = "TabPodpisi"
        Me.TabPodpisi.Size = New System.Drawing.Size(648, 343)
        Me.TabPodpisi.TabIndex = 6
        Me.TabPodpisi.Text = "Подписи"
        Me.TabPodpisi.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDatePodpisiR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 205)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(632, 95)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 39)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(512, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatePodpisiR2.Location = New System.Drawing.Point(112, 64)
        Me.tbDatePodpisiR2.MaxLength = 10
        Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
        Me.tbDatePodpisiR2.Size = New System.Drawing.Size(160, 20)
        Me.tbDatePodpisiR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 15)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(512, 20)
        Me.tbDOLUpolnomR2.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 64)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(96, 20)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Дата"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 15)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 39)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 21)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.tbDatePodpisiR1)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 105)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(632, 95)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 15)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(512, 20)
        Me.tbDOLUpolnomR1.TabIndex = 3
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 39)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(512, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(112, 64)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(160, 20)
        Me.tbDatePodpisiR1.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 64)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Дата"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 39)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 21)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 15)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Должность"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.tbDatePodpisiB)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(632, 95)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 15)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(512, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 39)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(512, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(112, 64)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(160, 20)
        Me.tbDatePodpisiB.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 64)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Дата"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 39)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 21)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 15)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(-1, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(165, 20)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Паспорт сделки от"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PS
        '
        Me.tbD_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PS.Location = New System.Drawing.Point(160, 46)
        Me.tbD_PS.MaxLength = 10
        Me.tbD_PS.Name = "tbD_PS"
        Me.tbD_PS.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS.TabIndex = 1
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label81.Location = New System.Drawing.Point(238, 45)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label81.Size = New System.Drawing.Size(24, 20)
        Me.Label81.TabIndex = 42
        Me.Label81.Text = "№"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(110, 563)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(184, 23)
        Me.BtnAutor.TabIndex = 46
        Me.BtnAutor.Text = "Авторизовать"
        '
        'TTKodUsl
        '
        Me.TTKodUsl.AutoPopDelay = 15000
        Me.TTKodUsl.InitialDelay = 500
        Me.TTKodUsl.ReshowDelay = 100
        Me.TTKodUsl.ShowAlways = True
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Silver
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label84.Location = New System.Drawing.Point(8, 68)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(416, 20)
        Me.Label84.TabIndex = 43
        Me.Label84.Text = "Дата представления документов для оформления ПС в банке"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED.Location = New System.Drawing.Point(438, 68)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(218, 20)
        Me.tbD_PRED.TabIndex = 7
        '
        'FrmPS_Credit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(664, 588)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbD_PS)
        Me.Controls.Add(Me.tbRezerv)
        Me.Controls.Add(Me.tbKodContract)
        Me.Controls.Add(Me.tbRegN2)
        Me.Controls.Add(Me.tbN_PS)
        Me.Controls.Add(Me.tbRegN1)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TabPS_Credit)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmbSave)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmPS_Credit"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Паспорт сделки (кредитный договор)"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabPS_Credit.ResumeLayout(False)
        Me.TabResidentRekvizit.ResumeLayout(False)
        Me.TabResidentRekvizit.PerformLayout()
        Me.TabIn_PartnerRekvizit.ResumeLayout(False)
        Me.GpbIN_PART.ResumeLayout(False)
        Me.GpbIN_PART.PerformLayout()
        Me.TabContractRekvizit.ResumeLayout(False)
        Me.TabContractRekvizit.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabRazreshenia.ResumeLayout(False)
        Me.TabRazreshenia.PerformLayout()
        CType(Me.gridRAZRESH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDopInformation.ResumeLayout(False)
        Me.TabDopInformation.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPaymentCredit.ResumeLayout(False)
        Me.TabPaymentCredit.PerformLayout()
        Me.TabZadolgnost.ResumeLayout(False)
        Me.TabZadolgnost.PerformLayout()
        Me.PnlZadol.ResumeLayout(False)
        CType(Me.gridZADOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGrafPayment.ResumeLayout(False)
        Me.TabGrafPayment.PerformLayout()
        CType(Me.gridGRAF_PLAT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGRAF_VOZVRAT.ResumeLayout(False)
        Me.TabGRAF_VOZVRAT.PerformLayout()
        CType(Me.gridGRAF_VOZVR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInOrganization.ResumeLayout(False)
        Me.TabLabelInvestirovanie.ResumeLayout(False)
        Me.TabLabelInvestirovanie.PerformLayout()
        Me.TabZAIM.ResumeLayout(False)
        Me.TabZAIM.PerformLayout()
        CType(Me.gridZAIM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.TabInfClosePs.ResumeLayout(False)
        Me.TabInfClosePs.PerformLayout()
        Me.TabPodpisi.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
