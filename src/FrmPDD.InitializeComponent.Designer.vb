Partial Class FrmPDD
    Inherits System.Windows.Forms.Form

    'ПРИМЕЧАНИЕ: для работы конструктора форм Windows Forms следующая процедура является обязательной
    'Ее можно изменять, используя конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GBoxOsnov = New System.Windows.Forms.GroupBox()
        Me.btnPR_NOT_SALDO_Info = New System.Windows.Forms.PictureBox()
        Me.btnPR_NOT_CALC_Info = New System.Windows.Forms.PictureBox()
        Me.btnPrim_Info = New System.Windows.Forms.PictureBox()
        Me.tbPRIM_VBK = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK_Full = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_138 = New System.Windows.Forms.ComboBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.tbN_KOR = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.chkKOR = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbD_IZM_FOR_KOR = New System.Windows.Forms.TextBox()
        Me.btnVEKSEL_Info = New System.Windows.Forms.Button()
        Me.chkPR_NOT_SALDO = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tbSUMK_OZHID = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lbPR_N_RAZDEL_VBK = New System.Windows.Forms.Label()
        Me.tbPR_N_RAZDEL_VBK = New System.Windows.Forms.TextBox()
        Me.tbSUMP_OZHID = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.cmbName_KODS = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbVEKSEL = New System.Windows.Forms.TextBox()
        Me.tbD_OZHID = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_POST = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.BtnClrPS = New System.Windows.Forms.Button()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkPR_NOT_CALC = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbTYPES_CONFIRM = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbPrim = New System.Windows.Forms.TextBox()
        Me.cmbTYPE = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.tbN_GTD = New System.Windows.Forms.TextBox()
        Me.tbSUMP = New System.Windows.Forms.TextBox()
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox()
        Me.cmbVALP = New System.Windows.Forms.ComboBox()
        Me.cmbKODD = New System.Windows.Forms.ComboBox()
        Me.tbD_DOC = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbN_GTD = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmbExit = New System.Windows.Forms.Button()
        Me.btnTuner = New System.Windows.Forms.Button()
        Me.tbUNI_ID = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnClrDogovor = New System.Windows.Forms.Button()
        Me.btnPrimShow = New System.Windows.Forms.Button()
        Me.btnClrSprInfo = New System.Windows.Forms.Button()
        Me.TabSPR_CONFIRM = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOSNOV = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.tbD_KONTR = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.tbN_KONTR = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.btnFindDogovor = New System.Windows.Forms.Button()
        Me.tbD_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tbN_DOPSOGL = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TabDopInfo = New System.Windows.Forms.TabPage()
        Me.gbTHIRD_PARTY = New System.Windows.Forms.GroupBox()
        Me.tbTHIRD_PARTY_KODS_NAME = New System.Windows.Forms.TextBox()
        Me.tbTHIRD_PARTY_KODS = New System.Windows.Forms.TextBox()
        Me.btnFindThirdParty = New System.Windows.Forms.Button()
        Me.txtTHIRD_PARTY = New System.Windows.Forms.Label()
        Me.txtTHIRD_PARTY_KODS = New System.Windows.Forms.Label()
        Me.tbTHIRD_PARTY_INN = New System.Windows.Forms.TextBox()
        Me.txtTHIRD_PARTY_INN = New System.Windows.Forms.Label()
        Me.btnAddThirdParty = New System.Windows.Forms.Button()
        Me.cmbTHIRD_PARTY = New System.Windows.Forms.ComboBox()
        Me.chkPR_FTS_LETTER = New System.Windows.Forms.CheckBox()
        Me.tbFTS_LETTER_NUMBER = New System.Windows.Forms.TextBox()
        Me.tbFTS_LETTER_DATE = New System.Windows.Forms.TextBox()
        Me.lbFTS_LETTER_DATE = New System.Windows.Forms.Label()
        Me.lbFTS_LETTER_NUMBER = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chkPR_NEVOZVR = New System.Windows.Forms.CheckBox()
        Me.chkPR_PROC_PLAT = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkPR_PERERAB = New System.Windows.Forms.CheckBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.chkPR_PDT = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbD_PRED_STAT = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.gb168T = New System.Windows.Forms.GroupBox()
        Me.tbD_TAX = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tbD_PRED_TAX = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.tbKONTR_SROK_168T = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.tbD_VVOZ_TOV = New System.Windows.Forms.TextBox()
        Me.lbD_VVOZ_TOV = New System.Windows.Forms.Label()
        Me.chkPR_134 = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.chkPR_911 = New System.Windows.Forms.CheckBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.gbLoad = New System.Windows.Forms.GroupBox()
        Me.tbSPR_GUID = New System.Windows.Forms.TextBox()
        Me.txtSPR_GUID = New System.Windows.Forms.Label()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.txtU_ISB_ID = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.txtD_LOAD = New System.Windows.Forms.Label()
        Me.txtD_AUTHORISE = New System.Windows.Forms.Label()
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox()
        Me.GBoxSELNEZO = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tbNPP_SELNEZO = New System.Windows.Forms.TextBox()
        Me.tbSPR_ID_SELNEZO = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GBoxPS_DR = New System.Windows.Forms.GroupBox()
        Me.tbD_CLOSE_DR = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GBoxKONTR_SROK = New System.Windows.Forms.GroupBox()
        Me.tbD_KONTR_SROK = New System.Windows.Forms.TextBox()
        Me.cmbKONTR_SROK = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.tbKONTR_SROK_PS = New System.Windows.Forms.TextBox()
        Me.tbKONTR_SROK_DOGOVOR = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TabSprInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioBtnOldSPR = New System.Windows.Forms.RadioButton()
        Me.RadioBtnNewSPR = New System.Windows.Forms.RadioButton()
        Me.gbSPRInfo = New System.Windows.Forms.GroupBox()
        Me.gbKOR_SPR_181 = New System.Windows.Forms.GroupBox()
        Me.btnKOR_info = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbD_SPR_PREV = New System.Windows.Forms.TextBox()
        Me.gbKOR_SPR = New System.Windows.Forms.GroupBox()
        Me.lbKOR_SPR_138 = New System.Windows.Forms.Label()
        Me.tbN_KOR_SPR = New System.Windows.Forms.TextBox()
        Me.lbKOR_SPR_138_1 = New System.Windows.Forms.Label()
        Me.chkKOR_SPR = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox()
        Me.tbNPP_Last = New System.Windows.Forms.TextBox()
        Me.tbNPP_First = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomB = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbNumberSpravki = New System.Windows.Forms.ComboBox()
        Me.tbNPP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox()
        Me.pnlSprInfo = New System.Windows.Forms.Panel()
        Me.tabDT_Info = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.tbPR_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_265FZ = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.tbPR1_DU = New System.Windows.Forms.TextBox()
        Me.gbFTS_Load = New System.Windows.Forms.GroupBox()
        Me.tbN_KOR_GTD = New System.Windows.Forms.TextBox()
        Me.lbN_KOR_GTD = New System.Windows.Forms.Label()
        Me.btnShowGTD = New System.Windows.Forms.Button()
        Me.lbKOR_GTD = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK_GR12 = New System.Windows.Forms.TextBox()
        Me.lbPRIM_VBK_GR12 = New System.Windows.Forms.Label()
        Me.chkKOR_GTD = New System.Windows.Forms.CheckBox()
        Me.tbLAST_D_LOAD_GTD = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.tbPR_DU = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.BtnAutor = New System.Windows.Forms.Button()
        Me.ToolTipKODD = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkStream = New System.Windows.Forms.CheckBox()
        Me.GBoxOsnov.SuspendLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        Me.TabSPR_CONFIRM.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.gbTHIRD_PARTY.SuspendLayout()
        Me.gb168T.SuspendLayout()
        Me.gbLoad.SuspendLayout()
        Me.GBoxSELNEZO.SuspendLayout()
        Me.GBoxPS_DR.SuspendLayout()
        Me.GBoxKONTR_SROK.SuspendLayout()
        Me.TabSprInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbSPRInfo.SuspendLayout()
        Me.gbKOR_SPR_181.SuspendLayout()
        CType(Me.btnKOR_info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKOR_SPR.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabDT_Info.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.gbFTS_Load.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBoxOsnov
        '
        Me.GBoxOsnov.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxOsnov.Controls.Add(Me.btnPR_NOT_SALDO_Info)
        Me.GBoxOsnov.Controls.Add(Me.btnPR_NOT_CALC_Info)
        Me.GBoxOsnov.Controls.Add(Me.btnPrim_Info)
        Me.GBoxOsnov.Controls.Add(Me.tbPRIM_VBK)
        Me.GBoxOsnov.Controls.Add(Me.Label70)
        Me.GBoxOsnov.Controls.Add(Me.tbPRIM_VBK_Full)
        Me.GBoxOsnov.Controls.Add(Me.Label65)
        Me.GBoxOsnov.Controls.Add(Me.cmbPRIZ_138)
        Me.GBoxOsnov.Controls.Add(Me.GroupBox11)
        Me.GBoxOsnov.Controls.Add(Me.btnVEKSEL_Info)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_SALDO)
        Me.GBoxOsnov.Controls.Add(Me.Label42)
        Me.GBoxOsnov.Controls.Add(Me.Label11)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label41)
        Me.GBoxOsnov.Controls.Add(Me.lbPR_N_RAZDEL_VBK)
        Me.GBoxOsnov.Controls.Add(Me.tbPR_N_RAZDEL_VBK)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label40)
        Me.GBoxOsnov.Controls.Add(Me.Label39)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODS)
        Me.GBoxOsnov.Controls.Add(Me.cmbName_KODS)
        Me.GBoxOsnov.Controls.Add(Me.Label38)
        Me.GBoxOsnov.Controls.Add(Me.tbVEKSEL)
        Me.GBoxOsnov.Controls.Add(Me.tbD_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label37)
        Me.GBoxOsnov.Controls.Add(Me.cmbPRIZ_POST)
        Me.GBoxOsnov.Controls.Add(Me.Label36)
        Me.GBoxOsnov.Controls.Add(Me.Label43)
        Me.GBoxOsnov.Controls.Add(Me.btnFindPS)
        Me.GBoxOsnov.Controls.Add(Me.BtnClrPS)
        Me.GBoxOsnov.Controls.Add(Me.cmbPS)
        Me.GBoxOsnov.Controls.Add(Me.Label1)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_CALC)
        Me.GBoxOsnov.Controls.Add(Me.Label20)
        Me.GBoxOsnov.Controls.Add(Me.cmbTYPES_CONFIRM)
        Me.GBoxOsnov.Controls.Add(Me.Label18)
        Me.GBoxOsnov.Controls.Add(Me.cmbDIRECTION)
        Me.GBoxOsnov.Controls.Add(Me.Label8)
        Me.GBoxOsnov.Controls.Add(Me.tbPrim)
        Me.GBoxOsnov.Controls.Add(Me.cmbTYPE)
        Me.GBoxOsnov.Controls.Add(Me.Label19)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALK)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALK)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK)
        Me.GBoxOsnov.Controls.Add(Me.tbN_GTD)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODD)
        Me.GBoxOsnov.Controls.Add(Me.tbD_DOC)
        Me.GBoxOsnov.Controls.Add(Me.Label15)
        Me.GBoxOsnov.Controls.Add(Me.Label14)
        Me.GBoxOsnov.Controls.Add(Me.lbN_GTD)
        Me.GBoxOsnov.Controls.Add(Me.Label10)
        Me.GBoxOsnov.Controls.Add(Me.Label9)
        Me.GBoxOsnov.Controls.Add(Me.Label7)
        Me.GBoxOsnov.Controls.Add(Me.Label6)
        Me.GBoxOsnov.Location = New System.Drawing.Point(8, 91)
        Me.GBoxOsnov.MinimumSize = New System.Drawing.Size(675, 498)
        Me.GBoxOsnov.Name = "GBoxOsnov"
        Me.GBoxOsnov.Size = New System.Drawing.Size(714, 569)
        Me.GBoxOsnov.TabIndex = 0
        Me.GBoxOsnov.TabStop = False
        '
        'btnPR_NOT_SALDO_Info
        '
        Me.btnPR_NOT_SALDO_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPR_NOT_SALDO_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_SALDO_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPR_NOT_SALDO_Info.Location = New System.Drawing.Point(687, 511)
        Me.btnPR_NOT_SALDO_Info.Name = "btnPR_NOT_SALDO_Info"
        Me.btnPR_NOT_SALDO_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_SALDO_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_SALDO_Info.TabIndex = 253
        Me.btnPR_NOT_SALDO_Info.TabStop = False
        '
        'btnPR_NOT_CALC_Info
        '
        Me.btnPR_NOT_CALC_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPR_NOT_CALC_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_CALC_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPR_NOT_CALC_Info.Location = New System.Drawing.Point(687, 486)
        Me.btnPR_NOT_CALC_Info.Name = "btnPR_NOT_CALC_Info"
        Me.btnPR_NOT_CALC_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_CALC_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_CALC_Info.TabIndex = 252
        Me.btnPR_NOT_CALC_Info.TabStop = False
        '
        'btnPrim_Info
        '
        Me.btnPrim_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrim_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrim_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPrim_Info.Location = New System.Drawing.Point(687, 411)
        Me.btnPrim_Info.Name = "btnPrim_Info"
        Me.btnPrim_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPrim_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPrim_Info.TabIndex = 167
        Me.btnPrim_Info.TabStop = False
        '
        'tbPRIM_VBK
        '
        Me.tbPRIM_VBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK.Location = New System.Drawing.Point(252, 387)
        Me.tbPRIM_VBK.MaxLength = 500
        Me.tbPRIM_VBK.Name = "tbPRIM_VBK"
        Me.tbPRIM_VBK.Size = New System.Drawing.Size(456, 20)
        Me.tbPRIM_VBK.TabIndex = 26
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Location = New System.Drawing.Point(8, 536)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(238, 20)
        Me.Label70.TabIndex = 251
        Me.Label70.Text = "Особые отметки банка"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK_Full
        '
        Me.tbPRIM_VBK_Full.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK_Full.Location = New System.Drawing.Point(252, 411)
        Me.tbPRIM_VBK_Full.MaxLength = 500
        Me.tbPRIM_VBK_Full.Name = "tbPRIM_VBK_Full"
        Me.tbPRIM_VBK_Full.ReadOnly = True
        Me.tbPRIM_VBK_Full.Size = New System.Drawing.Size(427, 20)
        Me.tbPRIM_VBK_Full.TabIndex = 27
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Location = New System.Drawing.Point(8, 411)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(238, 20)
        Me.Label65.TabIndex = 248
        Me.Label65.Text = "Итоговое примечание для ВБК"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_138
        '
        Me.cmbPRIZ_138.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_138.FormattingEnabled = True
        Me.cmbPRIZ_138.Location = New System.Drawing.Point(296, 10)
        Me.cmbPRIZ_138.Name = "cmbPRIZ_138"
        Me.cmbPRIZ_138.Size = New System.Drawing.Size(72, 21)
        Me.cmbPRIZ_138.TabIndex = 1
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbN_KOR)
        Me.GroupBox11.Controls.Add(Me.Label80)
        Me.GroupBox11.Controls.Add(Me.chkKOR)
        Me.GroupBox11.Controls.Add(Me.Label35)
        Me.GroupBox11.Controls.Add(Me.tbD_IZM_FOR_KOR)
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox11.Location = New System.Drawing.Point(6, 306)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(702, 48)
        Me.GroupBox11.TabIndex = 22
        Me.GroupBox11.TabStop = False
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Location = New System.Drawing.Point(230, 20)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(78, 20)
        Me.tbN_KOR.TabIndex = 23
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(3, 20)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(221, 20)
        Me.Label80.TabIndex = 137
        Me.Label80.Text = "Порядковый номер корректировки"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.AutoSize = True
        Me.chkKOR.Location = New System.Drawing.Point(6, 0)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(171, 17)
        Me.chkKOR.TabIndex = 22
        Me.chkKOR.Text = "Признак корректировки"
        Me.chkKOR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label35.Location = New System.Drawing.Point(314, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(281, 20)
        Me.Label35.TabIndex = 135
        Me.Label35.Text = "Дата документа - основания корректировки"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_IZM_FOR_KOR
        '
        Me.tbD_IZM_FOR_KOR.Enabled = False
        Me.tbD_IZM_FOR_KOR.Location = New System.Drawing.Point(601, 20)
        Me.tbD_IZM_FOR_KOR.MaxLength = 10
        Me.tbD_IZM_FOR_KOR.Name = "tbD_IZM_FOR_KOR"
        Me.tbD_IZM_FOR_KOR.Size = New System.Drawing.Size(96, 20)
        Me.tbD_IZM_FOR_KOR.TabIndex = 24
        '
        'btnVEKSEL_Info
        '
        Me.btnVEKSEL_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVEKSEL_Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVEKSEL_Info.Enabled = False
        Me.btnVEKSEL_Info.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnVEKSEL_Info.Location = New System.Drawing.Point(685, 362)
        Me.btnVEKSEL_Info.Name = "btnVEKSEL_Info"
        Me.btnVEKSEL_Info.Size = New System.Drawing.Size(24, 22)
        Me.btnVEKSEL_Info.TabIndex = 247
        Me.btnVEKSEL_Info.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnVEKSEL_Info, "Подробности примечания для ВБК и СПД")
        '
        'chkPR_NOT_SALDO
        '
        Me.chkPR_NOT_SALDO.Location = New System.Drawing.Point(665, 514)
        Me.chkPR_NOT_SALDO.Name = "chkPR_NOT_SALDO"
        Me.chkPR_NOT_SALDO.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_SALDO.TabIndex = 31
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Location = New System.Drawing.Point(8, 511)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(651, 20)
        Me.Label42.TabIndex = 162
        Me.Label42.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(299, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 21)
        Me.Label11.TabIndex = 161
        Me.Label11.Text = "детализация"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK_OZHID
        '
        Me.tbSUMK_OZHID.Enabled = False
        Me.tbSUMK_OZHID.Location = New System.Drawing.Point(572, 257)
        Me.tbSUMK_OZHID.MaxLength = 20
        Me.tbSUMK_OZHID.Name = "tbSUMK_OZHID"
        Me.tbSUMK_OZHID.Size = New System.Drawing.Size(136, 20)
        Me.tbSUMK_OZHID.TabIndex = 19
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(405, 257)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(162, 20)
        Me.Label41.TabIndex = 160
        Me.Label41.Text = "в т.ч. по признаку 2 или 3"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPR_N_RAZDEL_VBK
        '
        Me.lbPR_N_RAZDEL_VBK.BackColor = System.Drawing.Color.Silver
        Me.lbPR_N_RAZDEL_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(513, 10)
        Me.lbPR_N_RAZDEL_VBK.Name = "lbPR_N_RAZDEL_VBK"
        Me.lbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(133, 20)
        Me.lbPR_N_RAZDEL_VBK.TabIndex = 17
        Me.lbPR_N_RAZDEL_VBK.Text = "№ подраздела ВБК"
        Me.lbPR_N_RAZDEL_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_N_RAZDEL_VBK
        '
        Me.tbPR_N_RAZDEL_VBK.Enabled = False
        Me.tbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(652, 10)
        Me.tbPR_N_RAZDEL_VBK.MaxLength = 22
        Me.tbPR_N_RAZDEL_VBK.Name = "tbPR_N_RAZDEL_VBK"
        Me.tbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(54, 20)
        Me.tbPR_N_RAZDEL_VBK.TabIndex = 2
        Me.tbPR_N_RAZDEL_VBK.TabStop = False
        '
        'tbSUMP_OZHID
        '
        Me.tbSUMP_OZHID.Enabled = False
        Me.tbSUMP_OZHID.Location = New System.Drawing.Point(572, 207)
        Me.tbSUMP_OZHID.MaxLength = 20
        Me.tbSUMP_OZHID.Name = "tbSUMP_OZHID"
        Me.tbSUMP_OZHID.Size = New System.Drawing.Size(136, 20)
        Me.tbSUMP_OZHID.TabIndex = 15
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(405, 207)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(162, 20)
        Me.Label40.TabIndex = 158
        Me.Label40.Text = "в т.ч. по признаку 2 или 3"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(8, 281)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(306, 21)
        Me.Label39.TabIndex = 144
        Me.Label39.Text = "Код страны грузоотправителя (грузополучателя)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS
        '
        Me.cmbKODS.Enabled = False
        Me.cmbKODS.Location = New System.Drawing.Point(320, 281)
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(79, 21)
        Me.cmbKODS.TabIndex = 20
        '
        'cmbName_KODS
        '
        Me.cmbName_KODS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbName_KODS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbName_KODS.Enabled = False
        Me.cmbName_KODS.Location = New System.Drawing.Point(404, 281)
        Me.cmbName_KODS.Name = "cmbName_KODS"
        Me.cmbName_KODS.Size = New System.Drawing.Size(304, 21)
        Me.cmbName_KODS.TabIndex = 21
        Me.cmbName_KODS.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 363)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(238, 20)
        Me.Label38.TabIndex = 141
        Me.Label38.Text = "Информация о векселе"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVEKSEL
        '
        Me.tbVEKSEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVEKSEL.Location = New System.Drawing.Point(252, 363)
        Me.tbVEKSEL.MaxLength = 500
        Me.tbVEKSEL.Name = "tbVEKSEL"
        Me.tbVEKSEL.ReadOnly = True
        Me.tbVEKSEL.Size = New System.Drawing.Size(427, 20)
        Me.tbVEKSEL.TabIndex = 25
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Enabled = False
        Me.tbD_OZHID.Location = New System.Drawing.Point(405, 158)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(96, 20)
        Me.tbD_OZHID.TabIndex = 11
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Location = New System.Drawing.Point(8, 158)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(391, 20)
        Me.Label37.TabIndex = 139
        Me.Label37.Text = "Ожидаемый срок получения от нерезидента денежных средств"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_POST
        '
        Me.cmbPRIZ_POST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIZ_POST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_POST.Enabled = False
        Me.cmbPRIZ_POST.Location = New System.Drawing.Point(218, 133)
        Me.cmbPRIZ_POST.Name = "cmbPRIZ_POST"
        Me.cmbPRIZ_POST.Size = New System.Drawing.Size(490, 21)
        Me.cmbPRIZ_POST.TabIndex = 10
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(8, 133)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(204, 21)
        Me.Label36.TabIndex = 137
        Me.Label36.Text = "Признак поставки"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Location = New System.Drawing.Point(8, 10)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(282, 21)
        Me.Label43.TabIndex = 0
        Me.Label43.Text = "Нормативный правовой акт Банка России"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(651, 34)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 4
        Me.btnFindPS.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnFindPS, "Поиск УК")
        '
        'BtnClrPS
        '
        Me.BtnClrPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrPS.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrPS.Location = New System.Drawing.Point(681, 34)
        Me.BtnClrPS.Name = "BtnClrPS"
        Me.BtnClrPS.Size = New System.Drawing.Size(26, 23)
        Me.BtnClrPS.TabIndex = 5
        Me.BtnClrPS.TabStop = False
        Me.BtnClrPS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip.SetToolTip(Me.BtnClrPS, "Очистить информацию об УК")
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(218, 35)
        Me.cmbPS.MaxLength = 22
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(428, 21)
        Me.cmbPS.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(8, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 21)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Номер УК ( ПС )"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NOT_CALC
        '
        Me.chkPR_NOT_CALC.Location = New System.Drawing.Point(665, 489)
        Me.chkPR_NOT_CALC.Name = "chkPR_NOT_CALC"
        Me.chkPR_NOT_CALC.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_CALC.TabIndex = 30
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(8, 486)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(651, 20)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не п" & _
            "оказывать в ВБК"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPES_CONFIRM
        '
        Me.cmbTYPES_CONFIRM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPES_CONFIRM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPES_CONFIRM.Enabled = False
        Me.cmbTYPES_CONFIRM.Location = New System.Drawing.Point(252, 461)
        Me.cmbTYPES_CONFIRM.Name = "cmbTYPES_CONFIRM"
        Me.cmbTYPES_CONFIRM.Size = New System.Drawing.Size(456, 21)
        Me.cmbTYPES_CONFIRM.TabIndex = 29
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 461)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(238, 21)
        Me.Label18.TabIndex = 124
        Me.Label18.Text = "Тип подтверждающего документа"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Location = New System.Drawing.Point(405, 108)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(303, 21)
        Me.cmbDIRECTION.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(8, 387)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(238, 20)
        Me.Label8.TabIndex = 122
        Me.Label8.Text = "Примечание для ВБК"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Location = New System.Drawing.Point(252, 536)
        Me.tbPrim.MaxLength = 500
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(456, 20)
        Me.tbPrim.TabIndex = 32
        '
        'cmbTYPE
        '
        Me.cmbTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE.Location = New System.Drawing.Point(252, 436)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(456, 21)
        Me.cmbTYPE.TabIndex = 28
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(8, 436)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(238, 21)
        Me.Label19.TabIndex = 119
        Me.Label19.Text = "Детализация смешанного контракта"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(299, 232)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(409, 21)
        Me.cmbNameVALK.TabIndex = 17
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(218, 232)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(72, 21)
        Me.cmbVALK.TabIndex = 16
        '
        'tbSUMK
        '
        Me.tbSUMK.Location = New System.Drawing.Point(218, 257)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(181, 20)
        Me.tbSUMK.TabIndex = 18
        '
        'tbN_GTD
        '
        Me.tbN_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_GTD.Location = New System.Drawing.Point(218, 60)
        Me.tbN_GTD.MaxLength = 100
        Me.tbN_GTD.Name = "tbN_GTD"
        Me.tbN_GTD.Size = New System.Drawing.Size(428, 20)
        Me.tbN_GTD.TabIndex = 6
        '
        'tbSUMP
        '
        Me.tbSUMP.Location = New System.Drawing.Point(218, 207)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(181, 20)
        Me.tbSUMP.TabIndex = 14
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(299, 182)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(409, 21)
        Me.cmbNameVALP.TabIndex = 13
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(218, 182)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(72, 21)
        Me.cmbVALP.TabIndex = 12
        '
        'cmbKODD
        '
        Me.cmbKODD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODD.Location = New System.Drawing.Point(218, 108)
        Me.cmbKODD.Name = "cmbKODD"
        Me.cmbKODD.Size = New System.Drawing.Size(72, 21)
        Me.cmbKODD.TabIndex = 8
        '
        'tbD_DOC
        '
        Me.tbD_DOC.Location = New System.Drawing.Point(218, 84)
        Me.tbD_DOC.MaxLength = 10
        Me.tbD_DOC.Name = "tbD_DOC"
        Me.tbD_DOC.Size = New System.Drawing.Size(96, 20)
        Me.tbD_DOC.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(8, 257)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(204, 20)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Сумма в валюте контракта"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(8, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(204, 21)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Валюта контракта "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbN_GTD
        '
        Me.lbN_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbN_GTD.Location = New System.Drawing.Point(8, 60)
        Me.lbN_GTD.Name = "lbN_GTD"
        Me.lbN_GTD.Size = New System.Drawing.Size(204, 20)
        Me.lbN_GTD.TabIndex = 72
        Me.lbN_GTD.Text = "Номер таможенной декларации"
        Me.lbN_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(8, 207)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(204, 20)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Сумма в валюте документа"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 182)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(204, 21)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Валюта документа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(8, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(204, 21)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Код вида документа"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(8, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(204, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Дата документа"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(520, 700)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(110, 23)
        Me.cmdAdd.TabIndex = 31
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "Добавить"
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(636, 700)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(110, 23)
        Me.cmbExit.TabIndex = 34
        Me.cmbExit.TabStop = False
        Me.cmbExit.Text = "Закрыть"
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTuner.Location = New System.Drawing.Point(139, 700)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(125, 23)
        Me.btnTuner.TabIndex = 33
        Me.btnTuner.TabStop = False
        Me.btnTuner.Text = "Настройка формы"
        '
        'tbUNI_ID
        '
        Me.tbUNI_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUNI_ID.Location = New System.Drawing.Point(413, 19)
        Me.tbUNI_ID.MaxLength = 36
        Me.tbUNI_ID.Name = "tbUNI_ID"
        Me.tbUNI_ID.ReadOnly = True
        Me.tbUNI_ID.Size = New System.Drawing.Size(294, 20)
        Me.tbUNI_ID.TabIndex = 10
        Me.tbUNI_ID.TabStop = False
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(606, 64)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 24)
        Me.BtnClrDogovor.TabIndex = 22
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Контракте (Договоре)")
        '
        'btnPrimShow
        '
        Me.btnPrimShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrimShow.Enabled = False
        Me.btnPrimShow.Image = My.Resources.Resources.img_Zoom_16x16
        Me.btnPrimShow.Location = New System.Drawing.Point(678, 94)
        Me.btnPrimShow.Name = "btnPrimShow"
        Me.btnPrimShow.Size = New System.Drawing.Size(24, 22)
        Me.btnPrimShow.TabIndex = 20
        Me.btnPrimShow.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnPrimShow, "Просмотреть")
        '
        'btnClrSprInfo
        '
        Me.btnClrSprInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClrSprInfo.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnClrSprInfo.Location = New System.Drawing.Point(680, 19)
        Me.btnClrSprInfo.Name = "btnClrSprInfo"
        Me.btnClrSprInfo.Size = New System.Drawing.Size(26, 24)
        Me.btnClrSprInfo.TabIndex = 74
        Me.btnClrSprInfo.TabStop = False
        Me.btnClrSprInfo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTip.SetToolTip(Me.btnClrSprInfo, "Очистить информацию о включении в Справку")
        '
        'TabSPR_CONFIRM
        '
        Me.TabSPR_CONFIRM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabNotVisible)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabOSNOV)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabDopInfo)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabSprInfo)
        Me.TabSPR_CONFIRM.Controls.Add(Me.tabDT_Info)
        Me.TabSPR_CONFIRM.Location = New System.Drawing.Point(8, 8)
        Me.TabSPR_CONFIRM.Name = "TabSPR_CONFIRM"
        Me.TabSPR_CONFIRM.SelectedIndex = 0
        Me.TabSPR_CONFIRM.Size = New System.Drawing.Size(738, 690)
        Me.TabSPR_CONFIRM.TabIndex = 49
        Me.TabSPR_CONFIRM.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(730, 664)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.GroupBox9)
        Me.TabOSNOV.Controls.Add(Me.GBoxOsnov)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(730, 664)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(714, 92)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Информация о Контракте (Договоре)"
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(607, 16)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(99, 20)
        Me.tbD_KONTR.TabIndex = 18
        Me.tbD_KONTR.TabStop = False
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(445, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(157, 20)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(183, 16)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(256, 20)
        Me.tbN_KONTR.TabIndex = 17
        Me.tbN_KONTR.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(169, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDogovor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnFindDogovor.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDogovor.Location = New System.Drawing.Point(7, 64)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(596, 24)
        Me.btnFindDogovor.TabIndex = 21
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать Контракт (Договор) (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(607, 40)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(99, 20)
        Me.tbD_DOPSOGL.TabIndex = 20
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(445, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(157, 20)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "Дата доп. соглашения"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(183, 40)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(256, 20)
        Me.tbN_DOPSOGL.TabIndex = 19
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 40)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(169, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabDopInfo
        '
        Me.TabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInfo.Controls.Add(Me.gbTHIRD_PARTY)
        Me.TabDopInfo.Controls.Add(Me.chkPR_FTS_LETTER)
        Me.TabDopInfo.Controls.Add(Me.tbFTS_LETTER_NUMBER)
        Me.TabDopInfo.Controls.Add(Me.tbFTS_LETTER_DATE)
        Me.TabDopInfo.Controls.Add(Me.lbFTS_LETTER_DATE)
        Me.TabDopInfo.Controls.Add(Me.lbFTS_LETTER_NUMBER)
        Me.TabDopInfo.Controls.Add(Me.Label17)
        Me.TabDopInfo.Controls.Add(Me.chkPR_NEVOZVR)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PROC_PLAT)
        Me.TabDopInfo.Controls.Add(Me.Label4)
        Me.TabDopInfo.Controls.Add(Me.Label26)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PERERAB)
        Me.TabDopInfo.Controls.Add(Me.Label63)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PDT)
        Me.TabDopInfo.Controls.Add(Me.Label59)
        Me.TabDopInfo.Controls.Add(Me.tbD_PRED_STAT)
        Me.TabDopInfo.Controls.Add(Me.Label56)
        Me.TabDopInfo.Controls.Add(Me.gb168T)
        Me.TabDopInfo.Controls.Add(Me.chkPR_134)
        Me.TabDopInfo.Controls.Add(Me.Label45)
        Me.TabDopInfo.Controls.Add(Me.chkPR_911)
        Me.TabDopInfo.Controls.Add(Me.Label48)
        Me.TabDopInfo.Controls.Add(Me.gbLoad)
        Me.TabDopInfo.Controls.Add(Me.GBoxSELNEZO)
        Me.TabDopInfo.Controls.Add(Me.GBoxPS_DR)
        Me.TabDopInfo.Controls.Add(Me.GBoxKONTR_SROK)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(730, 664)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
        '
        'gbTHIRD_PARTY
        '
        Me.gbTHIRD_PARTY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbTHIRD_PARTY.Controls.Add(Me.tbTHIRD_PARTY_KODS_NAME)
        Me.gbTHIRD_PARTY.Controls.Add(Me.tbTHIRD_PARTY_KODS)
        Me.gbTHIRD_PARTY.Controls.Add(Me.btnFindThirdParty)
        Me.gbTHIRD_PARTY.Controls.Add(Me.txtTHIRD_PARTY)
        Me.gbTHIRD_PARTY.Controls.Add(Me.txtTHIRD_PARTY_KODS)
        Me.gbTHIRD_PARTY.Controls.Add(Me.tbTHIRD_PARTY_INN)
        Me.gbTHIRD_PARTY.Controls.Add(Me.txtTHIRD_PARTY_INN)
        Me.gbTHIRD_PARTY.Controls.Add(Me.btnAddThirdParty)
        Me.gbTHIRD_PARTY.Controls.Add(Me.cmbTHIRD_PARTY)
        Me.gbTHIRD_PARTY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbTHIRD_PARTY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbTHIRD_PARTY.Location = New System.Drawing.Point(8, 558)
        Me.gbTHIRD_PARTY.Name = "gbTHIRD_PARTY"
        Me.gbTHIRD_PARTY.Size = New System.Drawing.Size(707, 101)
        Me.gbTHIRD_PARTY.TabIndex = 188
        Me.gbTHIRD_PARTY.TabStop = False
        Me.gbTHIRD_PARTY.Text = "Сведения об исполнения обязательств третьим лицом (в пользу третьего лица)"
        '
        'tbTHIRD_PARTY_KODS_NAME
        '
        Me.tbTHIRD_PARTY_KODS_NAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTHIRD_PARTY_KODS_NAME.Location = New System.Drawing.Point(363, 44)
        Me.tbTHIRD_PARTY_KODS_NAME.MaxLength = 0
        Me.tbTHIRD_PARTY_KODS_NAME.Name = "tbTHIRD_PARTY_KODS_NAME"
        Me.tbTHIRD_PARTY_KODS_NAME.ReadOnly = True
        Me.tbTHIRD_PARTY_KODS_NAME.Size = New System.Drawing.Size(336, 20)
        Me.tbTHIRD_PARTY_KODS_NAME.TabIndex = 13
        Me.tbTHIRD_PARTY_KODS_NAME.TabStop = False
        '
        'tbTHIRD_PARTY_KODS
        '
        Me.tbTHIRD_PARTY_KODS.Location = New System.Drawing.Point(263, 44)
        Me.tbTHIRD_PARTY_KODS.MaxLength = 3
        Me.tbTHIRD_PARTY_KODS.Name = "tbTHIRD_PARTY_KODS"
        Me.tbTHIRD_PARTY_KODS.ReadOnly = True
        Me.tbTHIRD_PARTY_KODS.Size = New System.Drawing.Size(94, 20)
        Me.tbTHIRD_PARTY_KODS.TabIndex = 12
        Me.tbTHIRD_PARTY_KODS.TabStop = False
        '
        'btnFindThirdParty
        '
        Me.btnFindThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindThirdParty.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindThirdParty.Location = New System.Drawing.Point(645, 18)
        Me.btnFindThirdParty.Name = "btnFindThirdParty"
        Me.btnFindThirdParty.Size = New System.Drawing.Size(26, 23)
        Me.btnFindThirdParty.TabIndex = 10
        Me.btnFindThirdParty.TabStop = False
        '
        'txtTHIRD_PARTY
        '
        Me.txtTHIRD_PARTY.BackColor = System.Drawing.Color.Silver
        Me.txtTHIRD_PARTY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTHIRD_PARTY.Location = New System.Drawing.Point(8, 18)
        Me.txtTHIRD_PARTY.Name = "txtTHIRD_PARTY"
        Me.txtTHIRD_PARTY.Size = New System.Drawing.Size(249, 21)
        Me.txtTHIRD_PARTY.TabIndex = 104
        Me.txtTHIRD_PARTY.Text = "Наименование третьего лица"
        Me.txtTHIRD_PARTY.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTHIRD_PARTY_KODS
        '
        Me.txtTHIRD_PARTY_KODS.BackColor = System.Drawing.Color.Silver
        Me.txtTHIRD_PARTY_KODS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTHIRD_PARTY_KODS.Location = New System.Drawing.Point(8, 44)
        Me.txtTHIRD_PARTY_KODS.Name = "txtTHIRD_PARTY_KODS"
        Me.txtTHIRD_PARTY_KODS.Size = New System.Drawing.Size(249, 20)
        Me.txtTHIRD_PARTY_KODS.TabIndex = 102
        Me.txtTHIRD_PARTY_KODS.Text = "Код страны"
        Me.txtTHIRD_PARTY_KODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTHIRD_PARTY_INN
        '
        Me.tbTHIRD_PARTY_INN.Location = New System.Drawing.Point(263, 70)
        Me.tbTHIRD_PARTY_INN.MaxLength = 12
        Me.tbTHIRD_PARTY_INN.Name = "tbTHIRD_PARTY_INN"
        Me.tbTHIRD_PARTY_INN.ReadOnly = True
        Me.tbTHIRD_PARTY_INN.Size = New System.Drawing.Size(195, 20)
        Me.tbTHIRD_PARTY_INN.TabIndex = 14
        Me.tbTHIRD_PARTY_INN.TabStop = False
        '
        'txtTHIRD_PARTY_INN
        '
        Me.txtTHIRD_PARTY_INN.BackColor = System.Drawing.Color.Silver
        Me.txtTHIRD_PARTY_INN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTHIRD_PARTY_INN.Location = New System.Drawing.Point(8, 70)
        Me.txtTHIRD_PARTY_INN.Name = "txtTHIRD_PARTY_INN"
        Me.txtTHIRD_PARTY_INN.Size = New System.Drawing.Size(249, 20)
        Me.txtTHIRD_PARTY_INN.TabIndex = 6
        Me.txtTHIRD_PARTY_INN.Text = "ИНН"
        Me.txtTHIRD_PARTY_INN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAddThirdParty
        '
        Me.btnAddThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddThirdParty.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddThirdParty.Location = New System.Drawing.Point(674, 18)
        Me.btnAddThirdParty.Name = "btnAddThirdParty"
        Me.btnAddThirdParty.Size = New System.Drawing.Size(26, 23)
        Me.btnAddThirdParty.TabIndex = 11
        Me.btnAddThirdParty.TabStop = False
        '
        'cmbTHIRD_PARTY
        '
        Me.cmbTHIRD_PARTY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTHIRD_PARTY.DisplayMember = "NAME"
        Me.cmbTHIRD_PARTY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTHIRD_PARTY.ItemHeight = 13
        Me.cmbTHIRD_PARTY.Location = New System.Drawing.Point(263, 18)
        Me.cmbTHIRD_PARTY.Name = "cmbTHIRD_PARTY"
        Me.cmbTHIRD_PARTY.Size = New System.Drawing.Size(377, 21)
        Me.cmbTHIRD_PARTY.TabIndex = 8
        Me.cmbTHIRD_PARTY.ValueMember = "THIRD_PARTY_ID"
        '
        'chkPR_FTS_LETTER
        '
        Me.chkPR_FTS_LETTER.Location = New System.Drawing.Point(335, 82)
        Me.chkPR_FTS_LETTER.Name = "chkPR_FTS_LETTER"
        Me.chkPR_FTS_LETTER.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_FTS_LETTER.TabIndex = 4
        Me.chkPR_FTS_LETTER.TabStop = False
        '
        'tbFTS_LETTER_NUMBER
        '
        Me.tbFTS_LETTER_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFTS_LETTER_NUMBER.Enabled = False
        Me.tbFTS_LETTER_NUMBER.Location = New System.Drawing.Point(402, 79)
        Me.tbFTS_LETTER_NUMBER.MaxLength = 40
        Me.tbFTS_LETTER_NUMBER.Name = "tbFTS_LETTER_NUMBER"
        Me.tbFTS_LETTER_NUMBER.Size = New System.Drawing.Size(163, 20)
        Me.tbFTS_LETTER_NUMBER.TabIndex = 5
        '
        'tbFTS_LETTER_DATE
        '
        Me.tbFTS_LETTER_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFTS_LETTER_DATE.Enabled = False
        Me.tbFTS_LETTER_DATE.Location = New System.Drawing.Point(625, 80)
        Me.tbFTS_LETTER_DATE.MaxLength = 10
        Me.tbFTS_LETTER_DATE.Name = "tbFTS_LETTER_DATE"
        Me.tbFTS_LETTER_DATE.Size = New System.Drawing.Size(97, 20)
        Me.tbFTS_LETTER_DATE.TabIndex = 6
        '
        'lbFTS_LETTER_DATE
        '
        Me.lbFTS_LETTER_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFTS_LETTER_DATE.BackColor = System.Drawing.Color.Silver
        Me.lbFTS_LETTER_DATE.Enabled = False
        Me.lbFTS_LETTER_DATE.Location = New System.Drawing.Point(571, 79)
        Me.lbFTS_LETTER_DATE.Name = "lbFTS_LETTER_DATE"
        Me.lbFTS_LETTER_DATE.Size = New System.Drawing.Size(48, 20)
        Me.lbFTS_LETTER_DATE.TabIndex = 187
        Me.lbFTS_LETTER_DATE.Text = "от"
        Me.lbFTS_LETTER_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFTS_LETTER_NUMBER
        '
        Me.lbFTS_LETTER_NUMBER.BackColor = System.Drawing.Color.Silver
        Me.lbFTS_LETTER_NUMBER.Enabled = False
        Me.lbFTS_LETTER_NUMBER.Location = New System.Drawing.Point(358, 79)
        Me.lbFTS_LETTER_NUMBER.Name = "lbFTS_LETTER_NUMBER"
        Me.lbFTS_LETTER_NUMBER.Size = New System.Drawing.Size(38, 20)
        Me.lbFTS_LETTER_NUMBER.TabIndex = 186
        Me.lbFTS_LETTER_NUMBER.Text = "№"
        Me.lbFTS_LETTER_NUMBER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Location = New System.Drawing.Point(16, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(312, 20)
        Me.Label17.TabIndex = 185
        Me.Label17.Text = "Ввод на основании письма из ФТС России"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NEVOZVR
        '
        Me.chkPR_NEVOZVR.Location = New System.Drawing.Point(480, 151)
        Me.chkPR_NEVOZVR.Name = "chkPR_NEVOZVR"
        Me.chkPR_NEVOZVR.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NEVOZVR.TabIndex = 9
        Me.chkPR_NEVOZVR.TabStop = False
        '
        'chkPR_PROC_PLAT
        '
        Me.chkPR_PROC_PLAT.Location = New System.Drawing.Point(480, 129)
        Me.chkPR_PROC_PLAT.Name = "chkPR_PROC_PLAT"
        Me.chkPR_PROC_PLAT.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PROC_PLAT.TabIndex = 8
        Me.chkPR_PROC_PLAT.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(16, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(456, 20)
        Me.Label4.TabIndex = 184
        Me.Label4.Text = "Признак невозврата (признак «Ф»)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Location = New System.Drawing.Point(16, 126)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(456, 20)
        Me.Label26.TabIndex = 183
        Me.Label26.Text = "Исполнение обязательств в счёт процентных платежей (признак «П»)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_PERERAB
        '
        Me.chkPR_PERERAB.Location = New System.Drawing.Point(480, 107)
        Me.chkPR_PERERAB.Name = "chkPR_PERERAB"
        Me.chkPR_PERERAB.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PERERAB.TabIndex = 7
        Me.chkPR_PERERAB.TabStop = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.Location = New System.Drawing.Point(16, 103)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(456, 20)
        Me.Label63.TabIndex = 176
        Me.Label63.Text = "Продукт переработки или ремонт оборудования"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_PDT
        '
        Me.chkPR_PDT.Location = New System.Drawing.Point(335, 60)
        Me.chkPR_PDT.Name = "chkPR_PDT"
        Me.chkPR_PDT.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PDT.TabIndex = 3
        Me.chkPR_PDT.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(16, 57)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(312, 20)
        Me.Label59.TabIndex = 174
        Me.Label59.Text = "Предварительное декларирование товаров"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_STAT
        '
        Me.tbD_PRED_STAT.Enabled = False
        Me.tbD_PRED_STAT.Location = New System.Drawing.Point(574, 258)
        Me.tbD_PRED_STAT.MaxLength = 10
        Me.tbD_PRED_STAT.Name = "tbD_PRED_STAT"
        Me.tbD_PRED_STAT.Size = New System.Drawing.Size(97, 20)
        Me.tbD_PRED_STAT.TabIndex = 15
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(16, 258)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(552, 20)
        Me.Label56.TabIndex = 170
        Me.Label56.Text = "Дата представления статистической формы учёта перемещения товаров"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb168T
        '
        Me.gb168T.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gb168T.Controls.Add(Me.tbD_TAX)
        Me.gb168T.Controls.Add(Me.Label49)
        Me.gb168T.Controls.Add(Me.tbD_PRED_TAX)
        Me.gb168T.Controls.Add(Me.Label51)
        Me.gb168T.Controls.Add(Me.tbKONTR_SROK_168T)
        Me.gb168T.Controls.Add(Me.Label52)
        Me.gb168T.Controls.Add(Me.tbD_VVOZ_TOV)
        Me.gb168T.Controls.Add(Me.lbD_VVOZ_TOV)
        Me.gb168T.Enabled = False
        Me.gb168T.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb168T.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gb168T.Location = New System.Drawing.Point(8, 179)
        Me.gb168T.Name = "gb168T"
        Me.gb168T.Size = New System.Drawing.Size(714, 73)
        Me.gb168T.TabIndex = 10
        Me.gb168T.TabStop = False
        Me.gb168T.Text = "Информация о ввозе товаров на территорию РФ и уплате косвенных налогов по ним"
        '
        'tbD_TAX
        '
        Me.tbD_TAX.Location = New System.Drawing.Point(566, 40)
        Me.tbD_TAX.MaxLength = 10
        Me.tbD_TAX.Name = "tbD_TAX"
        Me.tbD_TAX.Size = New System.Drawing.Size(97, 20)
        Me.tbD_TAX.TabIndex = 14
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(357, 40)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(203, 20)
        Me.Label49.TabIndex = 19
        Me.Label49.Text = "Дата уплаты косвенных налогов"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_TAX
        '
        Me.tbD_PRED_TAX.Location = New System.Drawing.Point(254, 40)
        Me.tbD_PRED_TAX.MaxLength = 10
        Me.tbD_PRED_TAX.Name = "tbD_PRED_TAX"
        Me.tbD_PRED_TAX.Size = New System.Drawing.Size(97, 20)
        Me.tbD_PRED_TAX.TabIndex = 13
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(8, 40)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(240, 28)
        Me.Label51.TabIndex = 17
        Me.Label51.Text = "Дата представления в налоговый орган заявления о ввозе товаров"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_168T
        '
        Me.tbKONTR_SROK_168T.Location = New System.Drawing.Point(566, 15)
        Me.tbKONTR_SROK_168T.MaxLength = 10
        Me.tbKONTR_SROK_168T.Name = "tbKONTR_SROK_168T"
        Me.tbKONTR_SROK_168T.ReadOnly = True
        Me.tbKONTR_SROK_168T.Size = New System.Drawing.Size(97, 20)
        Me.tbKONTR_SROK_168T.TabIndex = 12
        Me.tbKONTR_SROK_168T.TabStop = False
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(357, 15)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(203, 20)
        Me.Label52.TabIndex = 15
        Me.Label52.Text = "Контрольный срок"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_VVOZ_TOV
        '
        Me.tbD_VVOZ_TOV.Location = New System.Drawing.Point(254, 15)
        Me.tbD_VVOZ_TOV.MaxLength = 10
        Me.tbD_VVOZ_TOV.Name = "tbD_VVOZ_TOV"
        Me.tbD_VVOZ_TOV.Size = New System.Drawing.Size(97, 20)
        Me.tbD_VVOZ_TOV.TabIndex = 11
        '
        'lbD_VVOZ_TOV
        '
        Me.lbD_VVOZ_TOV.BackColor = System.Drawing.Color.Silver
        Me.lbD_VVOZ_TOV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_VVOZ_TOV.Location = New System.Drawing.Point(8, 15)
        Me.lbD_VVOZ_TOV.Name = "lbD_VVOZ_TOV"
        Me.lbD_VVOZ_TOV.Size = New System.Drawing.Size(240, 20)
        Me.lbD_VVOZ_TOV.TabIndex = 14
        Me.lbD_VVOZ_TOV.Text = "Дата ввоза товаров"
        Me.lbD_VVOZ_TOV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_134
        '
        Me.chkPR_134.Location = New System.Drawing.Point(335, 37)
        Me.chkPR_134.Name = "chkPR_134"
        Me.chkPR_134.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_134.TabIndex = 2
        Me.chkPR_134.TabStop = False
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(16, 34)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(312, 20)
        Me.Label45.TabIndex = 168
        Me.Label45.Text = "Оформление на основании 138-И пункта 13.4"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_911
        '
        Me.chkPR_911.Location = New System.Drawing.Point(335, 14)
        Me.chkPR_911.Name = "chkPR_911"
        Me.chkPR_911.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_911.TabIndex = 1
        Me.chkPR_911.TabStop = False
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(16, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(312, 20)
        Me.Label48.TabIndex = 167
        Me.Label48.Text = "Оформление на основании 138-И пункта 9.1.1"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbLoad
        '
        Me.gbLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbLoad.Controls.Add(Me.tbSPR_GUID)
        Me.gbLoad.Controls.Add(Me.txtSPR_GUID)
        Me.gbLoad.Controls.Add(Me.tbU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.txtU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.tbD_LOAD)
        Me.gbLoad.Controls.Add(Me.txtD_LOAD)
        Me.gbLoad.Controls.Add(Me.txtD_AUTHORISE)
        Me.gbLoad.Controls.Add(Me.tbD_AUTHORISE)
        Me.gbLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbLoad.Location = New System.Drawing.Point(8, 407)
        Me.gbLoad.Name = "gbLoad"
        Me.gbLoad.Size = New System.Drawing.Size(714, 93)
        Me.gbLoad.TabIndex = 24
        Me.gbLoad.TabStop = False
        Me.gbLoad.Text = "Информация о загрузке документа из другой информационной системы"
        '
        'tbSPR_GUID
        '
        Me.tbSPR_GUID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSPR_GUID.Enabled = False
        Me.tbSPR_GUID.Location = New System.Drawing.Point(275, 42)
        Me.tbSPR_GUID.MaxLength = 40
        Me.tbSPR_GUID.Name = "tbSPR_GUID"
        Me.tbSPR_GUID.Size = New System.Drawing.Size(432, 20)
        Me.tbSPR_GUID.TabIndex = 27
        '
        'txtSPR_GUID
        '
        Me.txtSPR_GUID.BackColor = System.Drawing.Color.Silver
        Me.txtSPR_GUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSPR_GUID.Location = New System.Drawing.Point(7, 42)
        Me.txtSPR_GUID.Name = "txtSPR_GUID"
        Me.txtSPR_GUID.Size = New System.Drawing.Size(262, 20)
        Me.txtSPR_GUID.TabIndex = 88
        Me.txtSPR_GUID.Text = "Уникальный идентификатор справки"
        Me.txtSPR_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(275, 66)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(432, 20)
        Me.tbU_ISB_ID.TabIndex = 28
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(6, 66)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(263, 20)
        Me.txtU_ISB_ID.TabIndex = 86
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор ПД"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Location = New System.Drawing.Point(169, 18)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(146, 20)
        Me.tbD_LOAD.TabIndex = 25
        Me.tbD_LOAD.TabStop = False
        '
        'txtD_LOAD
        '
        Me.txtD_LOAD.BackColor = System.Drawing.Color.Silver
        Me.txtD_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_LOAD.Location = New System.Drawing.Point(8, 18)
        Me.txtD_LOAD.Name = "txtD_LOAD"
        Me.txtD_LOAD.Size = New System.Drawing.Size(155, 20)
        Me.txtD_LOAD.TabIndex = 19
        Me.txtD_LOAD.Text = "Дата и время загрузки"
        Me.txtD_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_AUTHORISE
        '
        Me.txtD_AUTHORISE.BackColor = System.Drawing.Color.Silver
        Me.txtD_AUTHORISE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_AUTHORISE.Location = New System.Drawing.Point(321, 18)
        Me.txtD_AUTHORISE.Name = "txtD_AUTHORISE"
        Me.txtD_AUTHORISE.Size = New System.Drawing.Size(239, 20)
        Me.txtD_AUTHORISE.TabIndex = 20
        Me.txtD_AUTHORISE.Text = "Дата и время авторизации"
        Me.txtD_AUTHORISE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(566, 18)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(141, 20)
        Me.tbD_AUTHORISE.TabIndex = 26
        Me.tbD_AUTHORISE.TabStop = False
        '
        'GBoxSELNEZO
        '
        Me.GBoxSELNEZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxSELNEZO.Controls.Add(Me.Label28)
        Me.GBoxSELNEZO.Controls.Add(Me.tbNPP_SELNEZO)
        Me.GBoxSELNEZO.Controls.Add(Me.tbSPR_ID_SELNEZO)
        Me.GBoxSELNEZO.Controls.Add(Me.Label21)
        Me.GBoxSELNEZO.Controls.Add(Me.Label22)
        Me.GBoxSELNEZO.Controls.Add(Me.tbUNI_ID)
        Me.GBoxSELNEZO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxSELNEZO.Location = New System.Drawing.Point(8, 506)
        Me.GBoxSELNEZO.Name = "GBoxSELNEZO"
        Me.GBoxSELNEZO.Size = New System.Drawing.Size(714, 46)
        Me.GBoxSELNEZO.TabIndex = 50
        Me.GBoxSELNEZO.TabStop = False
        Me.GBoxSELNEZO.Text = "Информация о документе в ВК УВЭД"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(229, 19)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(178, 20)
        Me.Label28.TabIndex = 21
        Me.Label28.Text = "Уникальный идентификатор"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNPP_SELNEZO
        '
        Me.tbNPP_SELNEZO.Location = New System.Drawing.Point(198, 19)
        Me.tbNPP_SELNEZO.Name = "tbNPP_SELNEZO"
        Me.tbNPP_SELNEZO.ReadOnly = True
        Me.tbNPP_SELNEZO.Size = New System.Drawing.Size(23, 20)
        Me.tbNPP_SELNEZO.TabIndex = 9
        Me.tbNPP_SELNEZO.TabStop = False
        '
        'tbSPR_ID_SELNEZO
        '
        Me.tbSPR_ID_SELNEZO.Location = New System.Drawing.Point(88, 19)
        Me.tbSPR_ID_SELNEZO.Name = "tbSPR_ID_SELNEZO"
        Me.tbSPR_ID_SELNEZO.ReadOnly = True
        Me.tbSPR_ID_SELNEZO.Size = New System.Drawing.Size(23, 20)
        Me.tbSPR_ID_SELNEZO.TabIndex = 8
        Me.tbSPR_ID_SELNEZO.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 19)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(76, 20)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Справка №"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(118, 19)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(74, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Строка №"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxPS_DR
        '
        Me.GBoxPS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxPS_DR.Controls.Add(Me.tbD_CLOSE_DR)
        Me.GBoxPS_DR.Controls.Add(Me.Label58)
        Me.GBoxPS_DR.Controls.Add(Me.tbN_PS_DR)
        Me.GBoxPS_DR.Controls.Add(Me.Label53)
        Me.GBoxPS_DR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxPS_DR.Location = New System.Drawing.Point(8, 359)
        Me.GBoxPS_DR.Name = "GBoxPS_DR"
        Me.GBoxPS_DR.Size = New System.Drawing.Size(714, 42)
        Me.GBoxPS_DR.TabIndex = 21
        Me.GBoxPS_DR.TabStop = False
        Me.GBoxPS_DR.Text = "Сведения об УК ( ПС ), ранее оформленном в другом уполномоченном банке"
        '
        'tbD_CLOSE_DR
        '
        Me.tbD_CLOSE_DR.Location = New System.Drawing.Point(604, 15)
        Me.tbD_CLOSE_DR.MaxLength = 10
        Me.tbD_CLOSE_DR.Name = "tbD_CLOSE_DR"
        Me.tbD_CLOSE_DR.ReadOnly = True
        Me.tbD_CLOSE_DR.Size = New System.Drawing.Size(103, 20)
        Me.tbD_CLOSE_DR.TabIndex = 23
        Me.tbD_CLOSE_DR.TabStop = False
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(8, 15)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 20)
        Me.Label58.TabIndex = 17
        Me.Label58.Text = "УК ( ПС ) №"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Location = New System.Drawing.Point(104, 15)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.ReadOnly = True
        Me.tbN_PS_DR.Size = New System.Drawing.Size(211, 20)
        Me.tbN_PS_DR.TabIndex = 22
        Me.tbN_PS_DR.TabStop = False
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(321, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(277, 20)
        Me.Label53.TabIndex = 18
        Me.Label53.Text = "Дата снятия с учета УК (закрытия ПС)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GBoxKONTR_SROK
        '
        Me.GBoxKONTR_SROK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbD_KONTR_SROK)
        Me.GBoxKONTR_SROK.Controls.Add(Me.cmbKONTR_SROK)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label55)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbKONTR_SROK_PS)
        Me.GBoxKONTR_SROK.Controls.Add(Me.tbKONTR_SROK_DOGOVOR)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label54)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label23)
        Me.GBoxKONTR_SROK.Controls.Add(Me.Label50)
        Me.GBoxKONTR_SROK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBoxKONTR_SROK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBoxKONTR_SROK.Location = New System.Drawing.Point(8, 283)
        Me.GBoxKONTR_SROK.Name = "GBoxKONTR_SROK"
        Me.GBoxKONTR_SROK.Size = New System.Drawing.Size(714, 69)
        Me.GBoxKONTR_SROK.TabIndex = 16
        Me.GBoxKONTR_SROK.TabStop = False
        Me.GBoxKONTR_SROK.Text = "Контрактные сроки"
        '
        'tbD_KONTR_SROK
        '
        Me.tbD_KONTR_SROK.Location = New System.Drawing.Point(604, 40)
        Me.tbD_KONTR_SROK.MaxLength = 10
        Me.tbD_KONTR_SROK.Name = "tbD_KONTR_SROK"
        Me.tbD_KONTR_SROK.Size = New System.Drawing.Size(103, 20)
        Me.tbD_KONTR_SROK.TabIndex = 20
        '
        'cmbKONTR_SROK
        '
        Me.cmbKONTR_SROK.Location = New System.Drawing.Point(221, 40)
        Me.cmbKONTR_SROK.MaxLength = 4
        Me.cmbKONTR_SROK.Name = "cmbKONTR_SROK"
        Me.cmbKONTR_SROK.Size = New System.Drawing.Size(94, 21)
        Me.cmbKONTR_SROK.TabIndex = 19
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(8, 40)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(207, 21)
        Me.Label55.TabIndex = 13
        Me.Label55.Text = "Контрактный срок по ПД"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_PS
        '
        Me.tbKONTR_SROK_PS.Location = New System.Drawing.Point(604, 15)
        Me.tbKONTR_SROK_PS.MaxLength = 0
        Me.tbKONTR_SROK_PS.Name = "tbKONTR_SROK_PS"
        Me.tbKONTR_SROK_PS.ReadOnly = True
        Me.tbKONTR_SROK_PS.Size = New System.Drawing.Size(103, 20)
        Me.tbKONTR_SROK_PS.TabIndex = 18
        Me.tbKONTR_SROK_PS.TabStop = False
        '
        'tbKONTR_SROK_DOGOVOR
        '
        Me.tbKONTR_SROK_DOGOVOR.Location = New System.Drawing.Point(221, 15)
        Me.tbKONTR_SROK_DOGOVOR.MaxLength = 0
        Me.tbKONTR_SROK_DOGOVOR.Name = "tbKONTR_SROK_DOGOVOR"
        Me.tbKONTR_SROK_DOGOVOR.ReadOnly = True
        Me.tbKONTR_SROK_DOGOVOR.Size = New System.Drawing.Size(94, 20)
        Me.tbKONTR_SROK_DOGOVOR.TabIndex = 17
        Me.tbKONTR_SROK_DOGOVOR.TabStop = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(321, 15)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(277, 20)
        Me.Label54.TabIndex = 12
        Me.Label54.Text = "Контрактный срок по ПС"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 15)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(207, 20)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Контрактный срок по Контракту  "
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(321, 40)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(277, 20)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Дата истечения контрактного срока по ПД"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabSprInfo
        '
        Me.TabSprInfo.Controls.Add(Me.GroupBox1)
        Me.TabSprInfo.Controls.Add(Me.gbSPRInfo)
        Me.TabSprInfo.Controls.Add(Me.pnlSprInfo)
        Me.TabSprInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabSprInfo.Name = "TabSprInfo"
        Me.TabSprInfo.Size = New System.Drawing.Size(730, 664)
        Me.TabSprInfo.TabIndex = 3
        Me.TabSprInfo.Text = "3. Информация о включении в СПД"
        Me.TabSprInfo.ToolTipText = "Информация о включении ПД в Справку о ПД"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnClrSprInfo)
        Me.GroupBox1.Controls.Add(Me.RadioBtnOldSPR)
        Me.GroupBox1.Controls.Add(Me.RadioBtnNewSPR)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(714, 56)
        Me.GroupBox1.TabIndex = 28
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Включить подтверждающий документ в "
        '
        'RadioBtnOldSPR
        '
        Me.RadioBtnOldSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnOldSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnOldSPR.Location = New System.Drawing.Point(19, 24)
        Me.RadioBtnOldSPR.Name = "RadioBtnOldSPR"
        Me.RadioBtnOldSPR.Size = New System.Drawing.Size(226, 17)
        Me.RadioBtnOldSPR.TabIndex = 1
        Me.RadioBtnOldSPR.Text = "в существующую Справку о ПД"
        '
        'RadioBtnNewSPR
        '
        Me.RadioBtnNewSPR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.RadioBtnNewSPR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioBtnNewSPR.Location = New System.Drawing.Point(251, 24)
        Me.RadioBtnNewSPR.Name = "RadioBtnNewSPR"
        Me.RadioBtnNewSPR.Size = New System.Drawing.Size(160, 17)
        Me.RadioBtnNewSPR.TabIndex = 0
        Me.RadioBtnNewSPR.Text = "в новую Справку о ПД"
        '
        'gbSPRInfo
        '
        Me.gbSPRInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSPRInfo.Controls.Add(Me.gbKOR_SPR_181)
        Me.gbSPRInfo.Controls.Add(Me.gbKOR_SPR)
        Me.gbSPRInfo.Controls.Add(Me.Label12)
        Me.gbSPRInfo.Controls.Add(Me.tbD_ACCEPT)
        Me.gbSPRInfo.Controls.Add(Me.tbNPP_Last)
        Me.gbSPRInfo.Controls.Add(Me.tbNPP_First)
        Me.gbSPRInfo.Controls.Add(Me.Label34)
        Me.gbSPRInfo.Controls.Add(Me.Label33)
        Me.gbSPRInfo.Controls.Add(Me.GroupBox2)
        Me.gbSPRInfo.Controls.Add(Me.GroupBox6)
        Me.gbSPRInfo.Controls.Add(Me.GroupBox5)
        Me.gbSPRInfo.Controls.Add(Me.cmbNumberSpravki)
        Me.gbSPRInfo.Controls.Add(Me.tbNPP)
        Me.gbSPRInfo.Controls.Add(Me.Label3)
        Me.gbSPRInfo.Controls.Add(Me.Label2)
        Me.gbSPRInfo.Controls.Add(Me.Label32)
        Me.gbSPRInfo.Controls.Add(Me.Label31)
        Me.gbSPRInfo.Controls.Add(Me.tbD_PRED)
        Me.gbSPRInfo.Controls.Add(Me.tbD_PRED_BANK)
        Me.gbSPRInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSPRInfo.Location = New System.Drawing.Point(8, 72)
        Me.gbSPRInfo.Name = "gbSPRInfo"
        Me.gbSPRInfo.Size = New System.Drawing.Size(714, 527)
        Me.gbSPRInfo.TabIndex = 27
        Me.gbSPRInfo.TabStop = False
        Me.gbSPRInfo.Text = "Справка о ПД"
        '
        'gbKOR_SPR_181
        '
        Me.gbKOR_SPR_181.Controls.Add(Me.btnKOR_info)
        Me.gbKOR_SPR_181.Controls.Add(Me.Label25)
        Me.gbKOR_SPR_181.Controls.Add(Me.tbD_SPR_PREV)
        Me.gbKOR_SPR_181.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKOR_SPR_181.Location = New System.Drawing.Point(8, 224)
        Me.gbKOR_SPR_181.Name = "gbKOR_SPR_181"
        Me.gbKOR_SPR_181.Size = New System.Drawing.Size(695, 45)
        Me.gbKOR_SPR_181.TabIndex = 169
        Me.gbKOR_SPR_181.TabStop = False
        Me.gbKOR_SPR_181.Text = "Информация о корректировке строки"
        Me.gbKOR_SPR_181.Visible = False
        '
        'btnKOR_info
        '
        Me.btnKOR_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKOR_info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKOR_info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnKOR_info.Location = New System.Drawing.Point(391, 19)
        Me.btnKOR_info.Name = "btnKOR_info"
        Me.btnKOR_info.Size = New System.Drawing.Size(20, 20)
        Me.btnKOR_info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnKOR_info.TabIndex = 169
        Me.btnKOR_info.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 19)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(256, 20)
        Me.Label25.TabIndex = 168
        Me.Label25.Text = "Дата ранее принятой СПД"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SPR_PREV
        '
        Me.tbD_SPR_PREV.Enabled = False
        Me.tbD_SPR_PREV.Location = New System.Drawing.Point(272, 19)
        Me.tbD_SPR_PREV.MaxLength = 10
        Me.tbD_SPR_PREV.Name = "tbD_SPR_PREV"
        Me.tbD_SPR_PREV.Size = New System.Drawing.Size(112, 20)
        Me.tbD_SPR_PREV.TabIndex = 166
        '
        'gbKOR_SPR
        '
        Me.gbKOR_SPR.Controls.Add(Me.lbKOR_SPR_138)
        Me.gbKOR_SPR.Controls.Add(Me.tbN_KOR_SPR)
        Me.gbKOR_SPR.Controls.Add(Me.lbKOR_SPR_138_1)
        Me.gbKOR_SPR.Controls.Add(Me.chkKOR_SPR)
        Me.gbKOR_SPR.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbKOR_SPR.Location = New System.Drawing.Point(8, 173)
        Me.gbKOR_SPR.Name = "gbKOR_SPR"
        Me.gbKOR_SPR.Size = New System.Drawing.Size(695, 45)
        Me.gbKOR_SPR.TabIndex = 139
        Me.gbKOR_SPR.TabStop = False
        Me.gbKOR_SPR.Text = "Информация о корректировке"
        Me.gbKOR_SPR.Visible = False
        '
        'lbKOR_SPR_138
        '
        Me.lbKOR_SPR_138.BackColor = System.Drawing.Color.Silver
        Me.lbKOR_SPR_138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbKOR_SPR_138.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKOR_SPR_138.Location = New System.Drawing.Point(8, 19)
        Me.lbKOR_SPR_138.Name = "lbKOR_SPR_138"
        Me.lbKOR_SPR_138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbKOR_SPR_138.Size = New System.Drawing.Size(256, 20)
        Me.lbKOR_SPR_138.TabIndex = 74
        Me.lbKOR_SPR_138.Text = "Признак корректировки"
        Me.lbKOR_SPR_138.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KOR_SPR
        '
        Me.tbN_KOR_SPR.Location = New System.Drawing.Point(523, 18)
        Me.tbN_KOR_SPR.MaxLength = 20
        Me.tbN_KOR_SPR.Name = "tbN_KOR_SPR"
        Me.tbN_KOR_SPR.ReadOnly = True
        Me.tbN_KOR_SPR.Size = New System.Drawing.Size(112, 20)
        Me.tbN_KOR_SPR.TabIndex = 76
        Me.tbN_KOR_SPR.TabStop = False
        '
        'lbKOR_SPR_138_1
        '
        Me.lbKOR_SPR_138_1.BackColor = System.Drawing.Color.Silver
        Me.lbKOR_SPR_138_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKOR_SPR_138_1.Location = New System.Drawing.Point(298, 18)
        Me.lbKOR_SPR_138_1.Name = "lbKOR_SPR_138_1"
        Me.lbKOR_SPR_138_1.Size = New System.Drawing.Size(219, 20)
        Me.lbKOR_SPR_138_1.TabIndex = 138
        Me.lbKOR_SPR_138_1.Text = "Порядковый номер корректировки"
        Me.lbKOR_SPR_138_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR_SPR
        '
        Me.chkKOR_SPR.Enabled = False
        Me.chkKOR_SPR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkKOR_SPR.Location = New System.Drawing.Point(272, 22)
        Me.chkKOR_SPR.Name = "chkKOR_SPR"
        Me.chkKOR_SPR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR_SPR.TabIndex = 75
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 72)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(264, 20)
        Me.Label12.TabIndex = 73
        Me.Label12.Text = "Дата принятия справки Банком"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(280, 72)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(112, 20)
        Me.tbD_ACCEPT.TabIndex = 3
        '
        'tbNPP_Last
        '
        Me.tbNPP_Last.Location = New System.Drawing.Point(280, 147)
        Me.tbNPP_Last.MaxLength = 20
        Me.tbNPP_Last.Name = "tbNPP_Last"
        Me.tbNPP_Last.ReadOnly = True
        Me.tbNPP_Last.Size = New System.Drawing.Size(112, 20)
        Me.tbNPP_Last.TabIndex = 6
        Me.tbNPP_Last.TabStop = False
        '
        'tbNPP_First
        '
        Me.tbNPP_First.Location = New System.Drawing.Point(280, 122)
        Me.tbNPP_First.MaxLength = 20
        Me.tbNPP_First.Name = "tbNPP_First"
        Me.tbNPP_First.ReadOnly = True
        Me.tbNPP_First.Size = New System.Drawing.Size(112, 20)
        Me.tbNPP_First.TabIndex = 5
        Me.tbNPP_First.TabStop = False
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 147)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(264, 20)
        Me.Label34.TabIndex = 71
        Me.Label34.Text = "Номер последней строки в справке"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 122)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(264, 20)
        Me.Label33.TabIndex = 70
        Me.Label33.Text = "Номер первой строки в справке"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox2.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 446)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(695, 72)
        Me.GroupBox2.TabIndex = 69
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 42)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(575, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 1
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 18)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(575, 20)
        Me.tbDOLUpolnomR2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 20)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Должность"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 20)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Ф.И.О."
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 366)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(695, 72)
        Me.GroupBox6.TabIndex = 68
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 18)
        Me.tbDOLUpolnomR1.MaxLength = 100
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(575, 20)
        Me.tbDOLUpolnomR1.TabIndex = 0
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 42)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(575, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 1
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 42)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 20)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 18)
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
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 286)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(695, 72)
        Me.GroupBox5.TabIndex = 67
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 18)
        Me.tbDOLUpolnomB.MaxLength = 100
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(575, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 42)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(575, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 42)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 20)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Должность"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNumberSpravki
        '
        Me.cmbNumberSpravki.Location = New System.Drawing.Point(280, 20)
        Me.cmbNumberSpravki.Name = "cmbNumberSpravki"
        Me.cmbNumberSpravki.Size = New System.Drawing.Size(112, 21)
        Me.cmbNumberSpravki.TabIndex = 0
        '
        'tbNPP
        '
        Me.tbNPP.Location = New System.Drawing.Point(280, 97)
        Me.tbNPP.MaxLength = 20
        Me.tbNPP.Name = "tbNPP"
        Me.tbNPP.Size = New System.Drawing.Size(112, 20)
        Me.tbNPP.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(264, 20)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "Номер строки в справке"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(264, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Дата представления справки в Банк"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(264, 21)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Справка о подтверждающих документах №"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(409, 20)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(40, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "от "
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Location = New System.Drawing.Point(455, 20)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(112, 20)
        Me.tbD_PRED.TabIndex = 1
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(280, 46)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(112, 20)
        Me.tbD_PRED_BANK.TabIndex = 2
        '
        'pnlSprInfo
        '
        Me.pnlSprInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSprInfo.Location = New System.Drawing.Point(0, 0)
        Me.pnlSprInfo.Name = "pnlSprInfo"
        Me.pnlSprInfo.Size = New System.Drawing.Size(730, 664)
        Me.pnlSprInfo.TabIndex = 45
        '
        'tabDT_Info
        '
        Me.tabDT_Info.BackColor = System.Drawing.SystemColors.Control
        Me.tabDT_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDT_Info.Controls.Add(Me.GroupBox7)
        Me.tabDT_Info.Controls.Add(Me.tbPR1_DU)
        Me.tabDT_Info.Controls.Add(Me.gbFTS_Load)
        Me.tabDT_Info.Controls.Add(Me.Label68)
        Me.tabDT_Info.Controls.Add(Me.tbPR_DU)
        Me.tabDT_Info.Controls.Add(Me.Label69)
        Me.tabDT_Info.Location = New System.Drawing.Point(4, 22)
        Me.tabDT_Info.Name = "tabDT_Info"
        Me.tabDT_Info.Size = New System.Drawing.Size(730, 664)
        Me.tabDT_Info.TabIndex = 4
        Me.tabDT_Info.Text = "4. Информация ДТ"
        Me.tabDT_Info.ToolTipText = "Информация ДТ"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.tbPR_265FZ)
        Me.GroupBox7.Controls.Add(Me.tbSUM2_N_265FZ)
        Me.GroupBox7.Controls.Add(Me.tbSUM2_265FZ)
        Me.GroupBox7.Controls.Add(Me.tbSUM1_N_265FZ)
        Me.GroupBox7.Controls.Add(Me.tbSUM1_265FZ)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Controls.Add(Me.Label72)
        Me.GroupBox7.Controls.Add(Me.Label73)
        Me.GroupBox7.Controls.Add(Me.Label74)
        Me.GroupBox7.Controls.Add(Me.Label75)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 215)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(711, 175)
        Me.GroupBox7.TabIndex = 196
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 " & _
            "ст.2 265-ФЗ"
        '
        'tbPR_265FZ
        '
        Me.tbPR_265FZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR_265FZ.Location = New System.Drawing.Point(243, 27)
        Me.tbPR_265FZ.Multiline = True
        Me.tbPR_265FZ.Name = "tbPR_265FZ"
        Me.tbPR_265FZ.ReadOnly = True
        Me.tbPR_265FZ.Size = New System.Drawing.Size(462, 35)
        Me.tbPR_265FZ.TabIndex = 195
        Me.tbPR_265FZ.TabStop = False
        '
        'tbSUM2_N_265FZ
        '
        Me.tbSUM2_N_265FZ.Location = New System.Drawing.Point(451, 143)
        Me.tbSUM2_N_265FZ.MaxLength = 20
        Me.tbSUM2_N_265FZ.Name = "tbSUM2_N_265FZ"
        Me.tbSUM2_N_265FZ.ReadOnly = True
        Me.tbSUM2_N_265FZ.Size = New System.Drawing.Size(146, 20)
        Me.tbSUM2_N_265FZ.TabIndex = 20
        Me.tbSUM2_N_265FZ.TabStop = False
        '
        'tbSUM2_265FZ
        '
        Me.tbSUM2_265FZ.Location = New System.Drawing.Point(451, 119)
        Me.tbSUM2_265FZ.MaxLength = 20
        Me.tbSUM2_265FZ.Name = "tbSUM2_265FZ"
        Me.tbSUM2_265FZ.ReadOnly = True
        Me.tbSUM2_265FZ.Size = New System.Drawing.Size(146, 20)
        Me.tbSUM2_265FZ.TabIndex = 19
        Me.tbSUM2_265FZ.TabStop = False
        '
        'tbSUM1_N_265FZ
        '
        Me.tbSUM1_N_265FZ.Location = New System.Drawing.Point(451, 93)
        Me.tbSUM1_N_265FZ.MaxLength = 20
        Me.tbSUM1_N_265FZ.Name = "tbSUM1_N_265FZ"
        Me.tbSUM1_N_265FZ.ReadOnly = True
        Me.tbSUM1_N_265FZ.Size = New System.Drawing.Size(146, 20)
        Me.tbSUM1_N_265FZ.TabIndex = 18
        Me.tbSUM1_N_265FZ.TabStop = False
        '
        'tbSUM1_265FZ
        '
        Me.tbSUM1_265FZ.Location = New System.Drawing.Point(451, 68)
        Me.tbSUM1_265FZ.MaxLength = 20
        Me.tbSUM1_265FZ.Name = "tbSUM1_265FZ"
        Me.tbSUM1_265FZ.ReadOnly = True
        Me.tbSUM1_265FZ.Size = New System.Drawing.Size(146, 20)
        Me.tbSUM1_265FZ.TabIndex = 17
        Me.tbSUM1_265FZ.TabStop = False
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(7, 143)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(438, 20)
        Me.Label71.TabIndex = 15
        Me.Label71.Text = "Стоимость невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(8, 118)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(437, 20)
        Me.Label72.TabIndex = 14
        Me.Label72.Text = "Стоимость товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(7, 93)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(438, 20)
        Me.Label73.TabIndex = 13
        Me.Label73.Text = "Стоимость невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Silver
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(8, 68)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(437, 20)
        Me.Label74.TabIndex = 12
        Me.Label74.Text = "Стоимость товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(8, 27)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(229, 20)
        Me.Label75.TabIndex = 11
        Me.Label75.Text = "Признак группы кодов ТН ВЭД"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR1_DU
        '
        Me.tbPR1_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR1_DU.Location = New System.Drawing.Point(386, 35)
        Me.tbPR1_DU.Name = "tbPR1_DU"
        Me.tbPR1_DU.ReadOnly = True
        Me.tbPR1_DU.Size = New System.Drawing.Size(323, 20)
        Me.tbPR1_DU.TabIndex = 8
        '
        'gbFTS_Load
        '
        Me.gbFTS_Load.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbFTS_Load.Controls.Add(Me.tbN_KOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.lbN_KOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.btnShowGTD)
        Me.gbFTS_Load.Controls.Add(Me.btnPrimShow)
        Me.gbFTS_Load.Controls.Add(Me.lbKOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.tbPRIM_VBK_GR12)
        Me.gbFTS_Load.Controls.Add(Me.lbPRIM_VBK_GR12)
        Me.gbFTS_Load.Controls.Add(Me.chkKOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.tbLAST_D_LOAD_GTD)
        Me.gbFTS_Load.Controls.Add(Me.Label46)
        Me.gbFTS_Load.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbFTS_Load.Location = New System.Drawing.Point(3, 85)
        Me.gbFTS_Load.Name = "gbFTS_Load"
        Me.gbFTS_Load.Size = New System.Drawing.Size(711, 124)
        Me.gbFTS_Load.TabIndex = 16
        Me.gbFTS_Load.TabStop = False
        Me.gbFTS_Load.Text = "Информация о загрузке ДТ из ФТС России"
        '
        'tbN_KOR_GTD
        '
        Me.tbN_KOR_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KOR_GTD.Location = New System.Drawing.Point(259, 69)
        Me.tbN_KOR_GTD.MaxLength = 0
        Me.tbN_KOR_GTD.Name = "tbN_KOR_GTD"
        Me.tbN_KOR_GTD.ReadOnly = True
        Me.tbN_KOR_GTD.Size = New System.Drawing.Size(107, 20)
        Me.tbN_KOR_GTD.TabIndex = 24
        Me.tbN_KOR_GTD.TabStop = False
        '
        'lbN_KOR_GTD
        '
        Me.lbN_KOR_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbN_KOR_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_KOR_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbN_KOR_GTD.Location = New System.Drawing.Point(8, 69)
        Me.lbN_KOR_GTD.Name = "lbN_KOR_GTD"
        Me.lbN_KOR_GTD.Size = New System.Drawing.Size(245, 20)
        Me.lbN_KOR_GTD.TabIndex = 23
        Me.lbN_KOR_GTD.Text = "Номер корректировки ДТ"
        Me.lbN_KOR_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShowGTD
        '
        Me.btnShowGTD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowGTD.Enabled = False
        Me.btnShowGTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnShowGTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowGTD.Location = New System.Drawing.Point(520, 15)
        Me.btnShowGTD.Name = "btnShowGTD"
        Me.btnShowGTD.Size = New System.Drawing.Size(182, 22)
        Me.btnShowGTD.TabIndex = 17
        Me.btnShowGTD.Text = "Детализация ДТ"
        Me.btnShowGTD.UseVisualStyleBackColor = True
        '
        'lbKOR_GTD
        '
        Me.lbKOR_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbKOR_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbKOR_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKOR_GTD.Location = New System.Drawing.Point(8, 44)
        Me.lbKOR_GTD.Name = "lbKOR_GTD"
        Me.lbKOR_GTD.Size = New System.Drawing.Size(245, 20)
        Me.lbKOR_GTD.TabIndex = 22
        Me.lbKOR_GTD.Text = "Признак корректировки ДТ"
        Me.lbKOR_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK_GR12
        '
        Me.tbPRIM_VBK_GR12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK_GR12.Location = New System.Drawing.Point(451, 95)
        Me.tbPRIM_VBK_GR12.MaxLength = 0
        Me.tbPRIM_VBK_GR12.Name = "tbPRIM_VBK_GR12"
        Me.tbPRIM_VBK_GR12.ReadOnly = True
        Me.tbPRIM_VBK_GR12.Size = New System.Drawing.Size(221, 20)
        Me.tbPRIM_VBK_GR12.TabIndex = 19
        Me.tbPRIM_VBK_GR12.TabStop = False
        '
        'lbPRIM_VBK_GR12
        '
        Me.lbPRIM_VBK_GR12.BackColor = System.Drawing.Color.Silver
        Me.lbPRIM_VBK_GR12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPRIM_VBK_GR12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPRIM_VBK_GR12.Location = New System.Drawing.Point(8, 95)
        Me.lbPRIM_VBK_GR12.Name = "lbPRIM_VBK_GR12"
        Me.lbPRIM_VBK_GR12.Size = New System.Drawing.Size(437, 20)
        Me.lbPRIM_VBK_GR12.TabIndex = 20
        Me.lbPRIM_VBK_GR12.Text = "Дополнительная информация по ДТ (графа 12 в разделе III ВБК)"
        Me.lbPRIM_VBK_GR12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR_GTD
        '
        Me.chkKOR_GTD.AutoSize = True
        Me.chkKOR_GTD.Enabled = False
        Me.chkKOR_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkKOR_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkKOR_GTD.Location = New System.Drawing.Point(259, 48)
        Me.chkKOR_GTD.Name = "chkKOR_GTD"
        Me.chkKOR_GTD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkKOR_GTD.Size = New System.Drawing.Size(15, 14)
        Me.chkKOR_GTD.TabIndex = 18
        Me.chkKOR_GTD.TabStop = False
        Me.chkKOR_GTD.UseVisualStyleBackColor = False
        '
        'tbLAST_D_LOAD_GTD
        '
        Me.tbLAST_D_LOAD_GTD.Location = New System.Drawing.Point(259, 18)
        Me.tbLAST_D_LOAD_GTD.MaxLength = 10
        Me.tbLAST_D_LOAD_GTD.Name = "tbLAST_D_LOAD_GTD"
        Me.tbLAST_D_LOAD_GTD.ReadOnly = True
        Me.tbLAST_D_LOAD_GTD.Size = New System.Drawing.Size(107, 20)
        Me.tbLAST_D_LOAD_GTD.TabIndex = 16
        Me.tbLAST_D_LOAD_GTD.TabStop = False
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 18)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(245, 20)
        Me.Label46.TabIndex = 10
        Me.Label46.Text = "Дата последней загрузки"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(6, 12)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(374, 20)
        Me.Label68.TabIndex = 187
        Me.Label68.Text = "Признак особенностей учёта информации по ДТ"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_DU
        '
        Me.tbPR_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR_DU.Location = New System.Drawing.Point(386, 12)
        Me.tbPR_DU.Name = "tbPR_DU"
        Me.tbPR_DU.ReadOnly = True
        Me.tbPR_DU.Size = New System.Drawing.Size(323, 20)
        Me.tbPR_DU.TabIndex = 7
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(6, 35)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(374, 36)
        Me.Label69.TabIndex = 188
        Me.Label69.Text = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыно" & _
            "чной стоимости"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(8, 700)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(125, 23)
        Me.BtnAutor.TabIndex = 32
        Me.BtnAutor.TabStop = False
        Me.BtnAutor.Text = "Авторизовать"
        '
        'chkStream
        '
        Me.chkStream.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStream.AutoSize = True
        Me.chkStream.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkStream.Location = New System.Drawing.Point(404, 704)
        Me.chkStream.Name = "chkStream"
        Me.chkStream.Size = New System.Drawing.Size(110, 17)
        Me.chkStream.TabIndex = 50
        Me.chkStream.Text = "Потоковый ввод"
        Me.chkStream.UseVisualStyleBackColor = True
        '
        'FrmPDD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(754, 729)
        Me.Controls.Add(Me.chkStream)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.TabSPR_CONFIRM)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_PD
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(656, 616)
        Me.Name = "FrmPDD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GBoxOsnov.ResumeLayout(False)
        Me.GBoxOsnov.PerformLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabSPR_CONFIRM.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TabDopInfo.ResumeLayout(False)
        Me.TabDopInfo.PerformLayout()
        Me.gbTHIRD_PARTY.ResumeLayout(False)
        Me.gbTHIRD_PARTY.PerformLayout()
        Me.gb168T.ResumeLayout(False)
        Me.gb168T.PerformLayout()
        Me.gbLoad.ResumeLayout(False)
        Me.gbLoad.PerformLayout()
        Me.GBoxSELNEZO.ResumeLayout(False)
        Me.GBoxSELNEZO.PerformLayout()
        Me.GBoxPS_DR.ResumeLayout(False)
        Me.GBoxPS_DR.PerformLayout()
        Me.GBoxKONTR_SROK.ResumeLayout(False)
        Me.GBoxKONTR_SROK.PerformLayout()
        Me.TabSprInfo.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.gbSPRInfo.ResumeLayout(False)
        Me.gbSPRInfo.PerformLayout()
        Me.gbKOR_SPR_181.ResumeLayout(False)
        Me.gbKOR_SPR_181.PerformLayout()
        CType(Me.btnKOR_info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKOR_SPR.ResumeLayout(False)
        Me.gbKOR_SPR.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabDT_Info.ResumeLayout(False)
        Me.tabDT_Info.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.gbFTS_Load.ResumeLayout(False)
        Me.gbFTS_Load.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
