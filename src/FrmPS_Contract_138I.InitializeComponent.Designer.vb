Partial Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TabPS_Contract = New System.Windows.Forms.TabControl
        Me.TabNULL = New System.Windows.Forms.TabPage
        Me.TabResidentRekvizit = New System.Windows.Forms.TabPage
        Me.tbDGR = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.tbKPP = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tbINN = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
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
        Me.BtnRekvFromSprav = New System.Windows.Forms.Button
        Me.TabIn_PartnerRekvizit = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.gridPartners = New BCCAS.Data.GridView
        Me.DOG_IN_PART_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PARTNER_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMEP = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMES = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODS = New BCCAS.Data.GridViewTextBoxColumn
        Me.tbKod = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbCountry = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GpbIN_PART = New System.Windows.Forms.GroupBox
        Me.tbInPartner = New System.Windows.Forms.TextBox
        Me.TabContractRekvizit = New System.Windows.Forms.TabPage
        Me.btnSelectVID_USLUG = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.btnEditDogovor = New System.Windows.Forms.Button
        Me.btnAddDogovor = New System.Windows.Forms.Button
        Me.BtnClrDogovor = New System.Windows.Forms.Button
        Me.tbD_KONTR = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.tbN_KONTR = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.btnFindDogovor = New System.Windows.Forms.Button
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.tbKVALK = New System.Windows.Forms.TextBox
        Me.tbNameValw = New System.Windows.Forms.TextBox
        Me.TabPerevod = New System.Windows.Forms.TabPage
        Me.chkPerevod = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnFillNAMEB_OFORM = New System.Windows.Forms.Button
        Me.tbNAMEB_OFORM = New System.Windows.Forms.TextBox
        Me.lbPR_PS = New System.Windows.Forms.Label
        Me.PnlPerevod = New System.Windows.Forms.Panel
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnUpPerevod = New System.Windows.Forms.Button
        Me.btnDownPerevod = New System.Windows.Forms.Button
        Me.GridPerevod = New BCCAS.Data.GridView
        Me.PEREVOD_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.REGNB = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_OFORM_PEREVOD = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_CLOSE = New BCCAS.Data.GridViewTextBoxColumn
        Me.O_CLOSE = New BCCAS.Data.GridViewTextBoxColumn
        Me.lbStar = New System.Windows.Forms.Label
        Me.btnDelPerevod = New System.Windows.Forms.Button
        Me.btnEditPerevod = New System.Windows.Forms.Button
        Me.btnAddPerevod = New System.Windows.Forms.Button
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox
        Me.tbD_OFORM_PEREVOD = New System.Windows.Forms.TextBox
        Me.tbREGNB2 = New System.Windows.Forms.TextBox
        Me.mtbREGNB1 = New System.Windows.Forms.MaskedTextBox
        Me.TabPS_MOD = New System.Windows.Forms.TabPage
        Me.tbN_DOC_PEREOF = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox
        Me.BtnPS_MOD = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.tbN_PS_MOD = New System.Windows.Forms.TextBox
        Me.TabPS_DR = New System.Windows.Forms.TabPage
        Me.Label58 = New System.Windows.Forms.Label
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox
        Me.TabDopInformation = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.tbD_LOAD = New System.Windows.Forms.TextBox
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.chkPR_SALDO = New System.Windows.Forms.CheckBox
        Me.LbForFocus_7 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbD_PRED_PROJECT_DOG = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.tbD_PRED_SIGNED_DOG = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.tbDATE_PS_NAPRAV = New System.Windows.Forms.TextBox
        Me.cmbTYPE_PS_NAPRAV = New System.Windows.Forms.ComboBox
        Me.tbDATE_DOC_PRED = New System.Windows.Forms.TextBox
        Me.cmbTYPE_DOC_PRED = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TabVBK = New System.Windows.Forms.TabPage
        Me.PnlBVK = New System.Windows.Forms.Panel
        Me.mchkF1_VBK_R7_2_2_DAYS = New System.Windows.Forms.MaskedTextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.chkF1_VBK_R7_2_1_PRIZ = New System.Windows.Forms.CheckBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.tbDEND = New System.Windows.Forms.TextBox
        Me.tbSUM_RAZR = New System.Windows.Forms.TextBox
        Me.tbD_RAZR = New System.Windows.Forms.TextBox
        Me.tbN_RAZR = New System.Windows.Forms.TextBox
        Me.tbNameVALKRazr = New System.Windows.Forms.TextBox
        Me.tbVALKRazr = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.TabPodpisi = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.tbPRIM = New System.Windows.Forms.TextBox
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
        Me.TabOplata_VBK = New System.Windows.Forms.TabPage
        Me.btnDeleteOplataVBK = New System.Windows.Forms.Button
        Me.btnEditOplataVBK = New System.Windows.Forms.Button
        Me.btnAddOplataVBK = New System.Windows.Forms.Button
        Me.gridOplata_VBK = New BCCAS.Data.GridView
        Me.OPL_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.NPP_VBK = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_REFER = New BCCAS.Data.GridViewTextBoxColumn
        Me.DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODOP = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODOP_XML = New BCCAS.Data.GridViewTextBoxColumn
        Me.VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_AVANS = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPLATA_VBK_KODS = New BCCAS.Data.GridViewTextBoxColumn
        Me.KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODS_IN_BANK = New BCCAS.Data.GridViewTextBoxColumn
        Me.TYPE = New BCCAS.Data.GridViewTextBoxColumn
        Me.TYPE_99010 = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM = New BCCAS.Data.GridViewTextBoxColumn
        Me.OPLATA_VBK_REGNB = New BCCAS.Data.GridViewTextBoxColumn
        Me.REGNB_KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.DKOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.UNI_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_LOAD = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIZ_FIX = New BCCAS.Data.GridViewTextBoxColumn
        Me.TabSPR_CONFIRM_VBK = New System.Windows.Forms.TabPage
        Me.btnDeleteSprConfirmVBK = New System.Windows.Forms.Button
        Me.btnEditSprConfirmVBK = New System.Windows.Forms.Button
        Me.btnAddSprConfirmVBK = New System.Windows.Forms.Button
        Me.gridSPR_CONFIRM_VBK = New BCCAS.Data.GridView
        Me.PD_VBK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_NPP_VBK = New BCCAS.Data.GridViewTextBoxColumn
        Me.N_GTD = New BCCAS.Data.GridViewTextBoxColumn
        Me.D_DOC = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODD = New BCCAS.Data.GridViewTextBoxColumn
        Me.KODD_XML = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_DIRECTION = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_VALP = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_SUMP = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_SUMP_OZHID = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_VALK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_SUMK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_SUMK_OZHID = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIZ_POST = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_D_OZHID = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_N_KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_KODS = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM_VBK = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_REGNB = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_REGNB_KOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_DKOR = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_UNI_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_D_LOAD = New BCCAS.Data.GridViewTextBoxColumn
        Me.SPR_CONFIRM_VBK_PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_NOT_CALC = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_NOT_SALDO = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_N_RAZDEL_VBK = New BCCAS.Data.GridViewTextBoxColumn
        Me.LAST_D_LOAD_GTD = New BCCAS.Data.GridViewTextBoxColumn
        Me.PRIM_VBK_GR12 = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_911 = New BCCAS.Data.GridViewTextBoxColumn
        Me.PR_134 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GTD_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.TabSaldo = New System.Windows.Forms.TabPage
        Me.pnlZadolFormula = New System.Windows.Forms.Panel
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.lbZadolFormula1 = New System.Windows.Forms.Label
        Me.lbZadolFormula = New System.Windows.Forms.Label
        Me.gridSaldo = New BCCAS.Data.GridView
        Me.GridViewTextBoxColumn2 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn9 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn10 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn12 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn13 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn31 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn32 = New BCCAS.Data.GridViewTextBoxColumn
        Me.GridViewTextBoxColumn33 = New BCCAS.Data.GridViewTextBoxColumn
        Me.cmbExit = New System.Windows.Forms.Button
        Me.cmbSave = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbN_PS = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbRegN1 = New System.Windows.Forms.MaskedTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbRegN2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cmbRezerv = New System.Windows.Forms.ComboBox
        Me.tbKodContract = New System.Windows.Forms.TextBox
        Me.tbD_PS = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label54 = New System.Windows.Forms.Label
        Me.tbD_PRED = New System.Windows.Forms.TextBox
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.chkPRIZ_NOT_USE = New System.Windows.Forms.CheckBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TabPS_Contract.SuspendLayout()
        Me.TabResidentRekvizit.SuspendLayout()
        Me.TabIn_PartnerRekvizit.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GpbIN_PART.SuspendLayout()
        Me.TabContractRekvizit.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabPerevod.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.PnlPerevod.SuspendLayout()
        CType(Me.GridPerevod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPS_MOD.SuspendLayout()
        Me.TabPS_DR.SuspendLayout()
        Me.TabDopInformation.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabVBK.SuspendLayout()
        Me.PnlBVK.SuspendLayout()
        Me.TabPodpisi.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabOplata_VBK.SuspendLayout()
        CType(Me.gridOplata_VBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_CONFIRM_VBK.SuspendLayout()
        CType(Me.gridSPR_CONFIRM_VBK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSaldo.SuspendLayout()
        Me.pnlZadolFormula.SuspendLayout()
        CType(Me.gridSaldo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabPS_Contract
        '
        Me.TabPS_Contract.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPS_Contract.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabPS_Contract.Controls.Add(Me.TabNULL)
        Me.TabPS_Contract.Controls.Add(Me.TabResidentRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabIn_PartnerRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabContractRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabPerevod)
        Me.TabPS_Contract.Controls.Add(Me.TabPS_MOD)
        Me.TabPS_Contract.Controls.Add(Me.TabPS_DR)
        Me.TabPS_Contract.Controls.Add(Me.TabDopInformation)
        Me.TabPS_Contract.Controls.Add(Me.TabVBK)
        Me.TabPS_Contract.Controls.Add(Me.TabPodpisi)
        Me.TabPS_Contract.Controls.Add(Me.TabOplata_VBK)
        Me.TabPS_Contract.Controls.Add(Me.TabSPR_CONFIRM_VBK)
        Me.TabPS_Contract.Controls.Add(Me.TabSaldo)
        Me.TabPS_Contract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_Contract.HotTrack = True
        Me.TabPS_Contract.ItemSize = New System.Drawing.Size(400, 18)
        Me.TabPS_Contract.Location = New System.Drawing.Point(10, 101)
        Me.TabPS_Contract.Multiline = True
        Me.TabPS_Contract.Name = "TabPS_Contract"
        Me.TabPS_Contract.SelectedIndex = 0
        Me.TabPS_Contract.Size = New System.Drawing.Size(837, 451)
        Me.TabPS_Contract.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabPS_Contract.TabIndex = 8
        Me.TabPS_Contract.TabStop = False
        '
        'TabNULL
        '
        Me.TabNULL.Location = New System.Drawing.Point(4, 85)
        Me.TabNULL.Name = "TabNULL"
        Me.TabNULL.Size = New System.Drawing.Size(829, 362)
        Me.TabNULL.TabIndex = 10
        Me.TabNULL.UseVisualStyleBackColor = True
        '
        'TabResidentRekvizit
        '
        Me.TabResidentRekvizit.AutoScroll = True
        Me.TabResidentRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabResidentRekvizit.Controls.Add(Me.tbDGR)
        Me.TabResidentRekvizit.Controls.Add(Me.Label68)
        Me.TabResidentRekvizit.Controls.Add(Me.tbKPP)
        Me.TabResidentRekvizit.Controls.Add(Me.Label13)
        Me.TabResidentRekvizit.Controls.Add(Me.tbINN)
        Me.TabResidentRekvizit.Controls.Add(Me.Label12)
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
        Me.TabResidentRekvizit.Controls.Add(Me.BtnRekvFromSprav)
        Me.TabResidentRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabResidentRekvizit.Location = New System.Drawing.Point(4, 85)
        Me.TabResidentRekvizit.Name = "TabResidentRekvizit"
        Me.TabResidentRekvizit.Size = New System.Drawing.Size(829, 362)
        Me.TabResidentRekvizit.TabIndex = 0
        Me.TabResidentRekvizit.Text = "1. Сведения о резиденте"
        Me.TabResidentRekvizit.ToolTipText = "1. Сведения о резиденте"
        '
        'tbDGR
        '
        Me.tbDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR.Location = New System.Drawing.Point(356, 210)
        Me.tbDGR.MaxLength = 10
        Me.tbDGR.Name = "tbDGR"
        Me.tbDGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR.Size = New System.Drawing.Size(70, 20)
        Me.tbDGR.TabIndex = 21
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.Location = New System.Drawing.Point(8, 210)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(342, 20)
        Me.Label68.TabIndex = 39
        Me.Label68.Text = "Дата внесения записи в государственный реестр"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKPP
        '
        Me.tbKPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(356, 261)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(190, 20)
        Me.tbKPP.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 261)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(342, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Код причины постановки на учет (КПП)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(356, 236)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(190, 20)
        Me.tbINN.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 236)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(342, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Идентификационный номер налогоплательщика (ИНН)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.Location = New System.Drawing.Point(356, 185)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(190, 20)
        Me.tbOGRN.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 185)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(342, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Основной государственный регистрационный номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOffice
        '
        Me.tbOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOffice.Location = New System.Drawing.Point(552, 160)
        Me.tbOffice.MaxLength = 50
        Me.tbOffice.Name = "tbOffice"
        Me.tbOffice.Size = New System.Drawing.Size(269, 20)
        Me.tbOffice.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(432, 160)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(114, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Офис  (квартира)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKorpus
        '
        Me.tbKorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKorpus.Location = New System.Drawing.Point(356, 160)
        Me.tbKorpus.MaxLength = 50
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.Size = New System.Drawing.Size(70, 20)
        Me.tbKorpus.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(230, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Корпус (строение)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbHouse
        '
        Me.tbHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbHouse.Location = New System.Drawing.Point(170, 160)
        Me.tbHouse.MaxLength = 50
        Me.tbHouse.Name = "tbHouse"
        Me.tbHouse.Size = New System.Drawing.Size(54, 20)
        Me.tbHouse.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(156, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Номер дома (владение)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbStreet
        '
        Me.tbStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbStreet.Location = New System.Drawing.Point(230, 135)
        Me.tbStreet.MaxLength = 250
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(591, 20)
        Me.tbStreet.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 135)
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
        Me.tbPunkt.Location = New System.Drawing.Point(230, 110)
        Me.tbPunkt.MaxLength = 50
        Me.tbPunkt.Name = "tbPunkt"
        Me.tbPunkt.Size = New System.Drawing.Size(591, 20)
        Me.tbPunkt.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 110)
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
        Me.tbCity.Location = New System.Drawing.Point(230, 85)
        Me.tbCity.MaxLength = 50
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(591, 20)
        Me.tbCity.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 85)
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
        Me.tbRegion.Location = New System.Drawing.Point(230, 60)
        Me.tbRegion.MaxLength = 50
        Me.tbRegion.Name = "tbRegion"
        Me.tbRegion.Size = New System.Drawing.Size(591, 20)
        Me.tbRegion.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 60)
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
        Me.tbSub.Location = New System.Drawing.Point(230, 35)
        Me.tbSub.MaxLength = 50
        Me.tbSub.Name = "tbSub"
        Me.tbSub.Size = New System.Drawing.Size(591, 20)
        Me.tbSub.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 35)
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
        Me.tbNameR.Location = New System.Drawing.Point(230, 10)
        Me.tbNameR.MaxLength = 300
        Me.tbNameR.Name = "tbNameR"
        Me.tbNameR.Size = New System.Drawing.Size(591, 20)
        Me.tbNameR.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRekvFromSprav
        '
        Me.BtnRekvFromSprav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRekvFromSprav.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnRekvFromSprav.Location = New System.Drawing.Point(7, 294)
        Me.BtnRekvFromSprav.Name = "BtnRekvFromSprav"
        Me.BtnRekvFromSprav.Size = New System.Drawing.Size(184, 23)
        Me.BtnRekvFromSprav.TabIndex = 38
        Me.BtnRekvFromSprav.TabStop = False
        Me.BtnRekvFromSprav.Text = "Заполнить из справочника"
        '
        'TabIn_PartnerRekvizit
        '
        Me.TabIn_PartnerRekvizit.AutoScroll = True
        Me.TabIn_PartnerRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GroupBox4)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.tbKod)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.Label21)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.tbCountry)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.Label20)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GpbIN_PART)
        Me.TabIn_PartnerRekvizit.Location = New System.Drawing.Point(4, 85)
        Me.TabIn_PartnerRekvizit.Name = "TabIn_PartnerRekvizit"
        Me.TabIn_PartnerRekvizit.Size = New System.Drawing.Size(829, 362)
        Me.TabIn_PartnerRekvizit.TabIndex = 1
        Me.TabIn_PartnerRekvizit.Text = "2. Реквизиты нерезидента (нерезидентов)"
        Me.TabIn_PartnerRekvizit.ToolTipText = "2. Реквизиты нерезидента (нерезидентов)"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.gridPartners)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(7, 122)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(812, 298)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Другие нерезиденты по контракту"
        '
        'gridPartners
        '
        Me.gridPartners.AllowUserToAddRows = False
        Me.gridPartners.AllowUserToDeleteRows = False
        Me.gridPartners.AllowUserToOrderColumns = True
        Me.gridPartners.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridPartners.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPartners.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPartners.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPartners.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPartners.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPartners.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPartners.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DOG_IN_PART_ID, Me.PARTNER_ID, Me.NPP, Me.NAMEP, Me.NAMES, Me.KODS})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPartners.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPartners.Legend = Nothing
        Me.gridPartners.Location = New System.Drawing.Point(6, 17)
        Me.gridPartners.Name = "gridPartners"
        Me.gridPartners.ReadOnly = True
        Me.gridPartners.RowHeadersWidth = 50
        Me.gridPartners.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPartners.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPartners.RowsNumbering = True
        Me.gridPartners.RowTemplate.Height = 19
        Me.gridPartners.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPartners.Size = New System.Drawing.Size(800, 275)
        Me.gridPartners.TabIndex = 8
        '
        'DOG_IN_PART_ID
        '
        Me.DOG_IN_PART_ID.AllowUserToSee = False
        Me.DOG_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOG_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DOG_IN_PART_ID.DataPropertyName = "DOG_IN_PART_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DOG_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.DOG_IN_PART_ID.HeaderText = "DOG_IN_PART_ID"
        Me.DOG_IN_PART_ID.Name = "DOG_IN_PART_ID"
        Me.DOG_IN_PART_ID.ReadOnly = True
        Me.DOG_IN_PART_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DOG_IN_PART_ID.Visible = False
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PARTNER_ID.Visible = False
        '
        'NPP
        '
        Me.NPP.AllowUserToSee = False
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle7
        Me.NPP.HeaderText = "Номер п/п"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NPP.Visible = False
        '
        'NAMEP
        '
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAMEP.FillWeight = 140.0!
        Me.NAMEP.HeaderText = "Наименование нерезидента"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NAMES
        '
        Me.NAMES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMES.DataPropertyName = "NAMES"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMES.HeaderText = "Наименование страны"
        Me.NAMES.Name = "NAMES"
        Me.NAMES.ReadOnly = True
        Me.NAMES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle10
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 87
        '
        'tbKod
        '
        Me.tbKod.Location = New System.Drawing.Point(184, 79)
        Me.tbKod.Name = "tbKod"
        Me.tbKod.ReadOnly = True
        Me.tbKod.Size = New System.Drawing.Size(64, 20)
        Me.tbKod.TabIndex = 7
        Me.tbKod.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Location = New System.Drawing.Point(16, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(162, 20)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Код страны"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCountry
        '
        Me.tbCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCountry.Location = New System.Drawing.Point(184, 54)
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.ReadOnly = True
        Me.tbCountry.Size = New System.Drawing.Size(628, 20)
        Me.tbCountry.TabIndex = 5
        Me.tbCountry.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(16, 54)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(162, 20)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Наименование страны"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GpbIN_PART
        '
        Me.GpbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GpbIN_PART.Controls.Add(Me.tbInPartner)
        Me.GpbIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GpbIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GpbIN_PART.Location = New System.Drawing.Point(8, 10)
        Me.GpbIN_PART.Name = "GpbIN_PART"
        Me.GpbIN_PART.Size = New System.Drawing.Size(811, 98)
        Me.GpbIN_PART.TabIndex = 1
        Me.GpbIN_PART.TabStop = False
        Me.GpbIN_PART.Text = "Основной нерезидент"
        '
        'tbInPartner
        '
        Me.tbInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInPartner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbInPartner.Location = New System.Drawing.Point(8, 18)
        Me.tbInPartner.Name = "tbInPartner"
        Me.tbInPartner.ReadOnly = True
        Me.tbInPartner.Size = New System.Drawing.Size(796, 20)
        Me.tbInPartner.TabIndex = 0
        Me.tbInPartner.TabStop = False
        '
        'TabContractRekvizit
        '
        Me.TabContractRekvizit.AutoScroll = True
        Me.TabContractRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabContractRekvizit.Controls.Add(Me.btnSelectVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.Label38)
        Me.TabContractRekvizit.Controls.Add(Me.GroupBox9)
        Me.TabContractRekvizit.Controls.Add(Me.Label52)
        Me.TabContractRekvizit.Controls.Add(Me.cmbVID_USLUG)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_END)
        Me.TabContractRekvizit.Controls.Add(Me.Label40)
        Me.TabContractRekvizit.Controls.Add(Me.tbSUMK)
        Me.TabContractRekvizit.Controls.Add(Me.Label39)
        Me.TabContractRekvizit.Controls.Add(Me.tbKVALK)
        Me.TabContractRekvizit.Controls.Add(Me.tbNameValw)
        Me.TabContractRekvizit.Location = New System.Drawing.Point(4, 85)
        Me.TabContractRekvizit.Name = "TabContractRekvizit"
        Me.TabContractRekvizit.Size = New System.Drawing.Size(829, 362)
        Me.TabContractRekvizit.TabIndex = 2
        Me.TabContractRekvizit.Text = "3. Общие сведения о контракте"
        Me.TabContractRekvizit.ToolTipText = "3. Общие сведения о контракте"
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(794, 200)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 129
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 126)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(165, 20)
        Me.Label38.TabIndex = 71
        Me.Label38.Text = "Код валюты цены"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.btnEditDogovor)
        Me.GroupBox9.Controls.Add(Me.btnAddDogovor)
        Me.GroupBox9.Controls.Add(Me.BtnClrDogovor)
        Me.GroupBox9.Controls.Add(Me.tbD_KONTR)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.tbN_KONTR)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox9.Controls.Add(Me.tbD_DOPSOGL)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Controls.Add(Me.tbN_DOPSOGL)
        Me.GroupBox9.Controls.Add(Me.Label88)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
