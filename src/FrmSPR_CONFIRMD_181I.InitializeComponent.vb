Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

#Region " Код, создаваемый конструктором форм Windows "
    'Требуется конструктором форм Windows

    'Примечание: следующая процедура является обязательной для конструктора форм Windows
    'Для ее изменения используйте конструктор форм Windows. 
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSPR_CONFIRMD_181I))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbNumberSpravki = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbD_PRED = New System.Windows.Forms.TextBox()
        Me.GBoxOsnov = New System.Windows.Forms.GroupBox()
        Me.btnPR_NOT_SALDO_Info = New System.Windows.Forms.PictureBox()
        Me.btnPR_NOT_CALC_Info = New System.Windows.Forms.PictureBox()
        Me.btnPrim_Info = New System.Windows.Forms.PictureBox()
        Me.tbVEKSEL = New System.Windows.Forms.TextBox()
        Me.tbPRIM_VBK_Full = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.gbKOR = New System.Windows.Forms.GroupBox()
        Me.btnKOR_info = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.tbN_KOR = New System.Windows.Forms.TextBox()
        Me.chkKOR = New System.Windows.Forms.CheckBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.tbD_SPR_PREV = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbD_IZM_FOR_KOR = New System.Windows.Forms.TextBox()
        Me.btnVEKSEL_Info = New System.Windows.Forms.Button()
        Me.chkPR_NOT_SALDO = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbSUMK_OZHID = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbSUMP_OZHID = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbPR_N_RAZDEL_VBK = New System.Windows.Forms.Label()
        Me.tbPR_N_RAZDEL_VBK = New System.Windows.Forms.TextBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.cmbName_KODS = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK = New System.Windows.Forms.TextBox()
        Me.tbD_OZHID = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_POST = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbPrim = New System.Windows.Forms.TextBox()
        Me.chkPR_NOT_CALC = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.tbN_GTD = New System.Windows.Forms.TextBox()
        Me.tbSUMP = New System.Windows.Forms.TextBox()
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox()
        Me.cmbVALP = New System.Windows.Forms.ComboBox()
        Me.cmbKODD = New System.Windows.Forms.ComboBox()
        Me.tbD_DOC = New System.Windows.Forms.TextBox()
        Me.tbNPP = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkPR_911 = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmbExit = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox()
        Me.BtnAutor = New System.Windows.Forms.Button()
        Me.btnTuner = New System.Windows.Forms.Button()
        Me.tbUNI_ID = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnPrimShow = New System.Windows.Forms.Button()
        Me.TabSPR_CONFIRM = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOSNOV = New System.Windows.Forms.TabPage()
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
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chkPR_NEVOZVR = New System.Windows.Forms.CheckBox()
        Me.chkPR_PROC_PLAT = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkPR_PERERAB = New System.Windows.Forms.CheckBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.chkPR_PDT = New System.Windows.Forms.CheckBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.gb168T = New System.Windows.Forms.GroupBox()
        Me.tbD_TAX = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tbD_PRED_TAX = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tbKONTR_SROK_168T = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tbD_VVOZ_TOV = New System.Windows.Forms.TextBox()
        Me.lbD_VVOZ_TOV = New System.Windows.Forms.Label()
        Me.chkPR_134 = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.gbLoad = New System.Windows.Forms.GroupBox()
        Me.tbSPR_GUID = New System.Windows.Forms.TextBox()
        Me.txtSPR_GUID = New System.Windows.Forms.Label()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.txtU_ISB_ID = New System.Windows.Forms.Label()
        Me.tbD_LOAD = New System.Windows.Forms.TextBox()
        Me.txtD_LOAD = New System.Windows.Forms.Label()
        Me.txtD_AUTHORISE = New System.Windows.Forms.Label()
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox()
        Me.gbSELNEZO = New System.Windows.Forms.GroupBox()
        Me.tbNPP_SELNEZO = New System.Windows.Forms.TextBox()
        Me.tbSPR_ID_SELNEZO = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TabUpolnom = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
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
        Me.TabDTInfo = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbPR_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_265FZ = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tbPR1_DU = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.tbPR_DU = New System.Windows.Forms.TextBox()
        Me.gbFTS_Load = New System.Windows.Forms.GroupBox()
        Me.tbN_KOR_GTD = New System.Windows.Forms.TextBox()
        Me.lbN_KOR_GTD = New System.Windows.Forms.Label()
        Me.btnShowGTD = New System.Windows.Forms.Button()
        Me.lbKOR_GTD = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK_GR12 = New System.Windows.Forms.TextBox()
        Me.lbPRIM_VBK_GR12 = New System.Windows.Forms.Label()
        Me.chkKOR_GTD = New System.Windows.Forms.CheckBox()
        Me.tbLAST_D_LOAD_GTD = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox()
        Me.ToolTipKODD = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmbUK = New System.Windows.Forms.ComboBox()
        Me.GBoxOsnov.SuspendLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbKOR.SuspendLayout()
        CType(Me.btnKOR_info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_CONFIRM.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.gbTHIRD_PARTY.SuspendLayout()
        Me.gb168T.SuspendLayout()
        Me.gbLoad.SuspendLayout()
        Me.gbSELNEZO.SuspendLayout()
        Me.TabUpolnom.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabDTInfo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbFTS_Load.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(359, 24)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Справка о подтверждающих документах №"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNumberSpravki
        '
        Me.tbNumberSpravki.Location = New System.Drawing.Point(387, 4)
        Me.tbNumberSpravki.Name = "tbNumberSpravki"
        Me.tbNumberSpravki.Size = New System.Drawing.Size(88, 20)
        Me.tbNumberSpravki.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(492, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 20)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "от"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Location = New System.Drawing.Point(550, 5)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PRED.TabIndex = 1
        '
        'GBoxOsnov
        '
        Me.GBoxOsnov.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GBoxOsnov.Controls.Add(Me.btnPR_NOT_SALDO_Info)
        Me.GBoxOsnov.Controls.Add(Me.btnPR_NOT_CALC_Info)
        Me.GBoxOsnov.Controls.Add(Me.btnPrim_Info)
        Me.GBoxOsnov.Controls.Add(Me.tbVEKSEL)
        Me.GBoxOsnov.Controls.Add(Me.tbPRIM_VBK_Full)
        Me.GBoxOsnov.Controls.Add(Me.Label65)
        Me.GBoxOsnov.Controls.Add(Me.Label45)
        Me.GBoxOsnov.Controls.Add(Me.gbKOR)
        Me.GBoxOsnov.Controls.Add(Me.btnVEKSEL_Info)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_SALDO)
        Me.GBoxOsnov.Controls.Add(Me.Label18)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label19)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label11)
        Me.GBoxOsnov.Controls.Add(Me.lbPR_N_RAZDEL_VBK)
        Me.GBoxOsnov.Controls.Add(Me.tbPR_N_RAZDEL_VBK)
        Me.GBoxOsnov.Controls.Add(Me.btnSelect)
        Me.GBoxOsnov.Controls.Add(Me.Label39)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODS)
        Me.GBoxOsnov.Controls.Add(Me.cmbName_KODS)
        Me.GBoxOsnov.Controls.Add(Me.Label38)
        Me.GBoxOsnov.Controls.Add(Me.tbPRIM_VBK)
        Me.GBoxOsnov.Controls.Add(Me.tbD_OZHID)
        Me.GBoxOsnov.Controls.Add(Me.Label37)
        Me.GBoxOsnov.Controls.Add(Me.cmbPRIZ_POST)
        Me.GBoxOsnov.Controls.Add(Me.Label36)
        Me.GBoxOsnov.Controls.Add(Me.Label8)
        Me.GBoxOsnov.Controls.Add(Me.tbPrim)
        Me.GBoxOsnov.Controls.Add(Me.chkPR_NOT_CALC)
        Me.GBoxOsnov.Controls.Add(Me.Label20)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALK)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALK)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMK)
        Me.GBoxOsnov.Controls.Add(Me.tbN_GTD)
        Me.GBoxOsnov.Controls.Add(Me.tbSUMP)
        Me.GBoxOsnov.Controls.Add(Me.cmbNameVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbVALP)
        Me.GBoxOsnov.Controls.Add(Me.cmbKODD)
        Me.GBoxOsnov.Controls.Add(Me.tbD_DOC)
        Me.GBoxOsnov.Controls.Add(Me.tbNPP)
        Me.GBoxOsnov.Controls.Add(Me.Label15)
        Me.GBoxOsnov.Controls.Add(Me.Label14)
        Me.GBoxOsnov.Controls.Add(Me.Label12)
        Me.GBoxOsnov.Controls.Add(Me.Label10)
        Me.GBoxOsnov.Controls.Add(Me.Label9)
        Me.GBoxOsnov.Controls.Add(Me.Label7)
        Me.GBoxOsnov.Controls.Add(Me.Label6)
        Me.GBoxOsnov.Controls.Add(Me.Label3)
        Me.GBoxOsnov.Location = New System.Drawing.Point(2, 3)
        Me.GBoxOsnov.Name = "GBoxOsnov"
        Me.GBoxOsnov.Size = New System.Drawing.Size(699, 509)
        Me.GBoxOsnov.TabIndex = 6
        Me.GBoxOsnov.TabStop = False
        '
        'btnPR_NOT_SALDO_Info
        '
        Me.btnPR_NOT_SALDO_Info.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPR_NOT_SALDO_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_SALDO_Info.Image = My.Resources.img_Question_20x20
        Me.btnPR_NOT_SALDO_Info.Location = New System.Drawing.Point(671, 462)
        Me.btnPR_NOT_SALDO_Info.Name = "btnPR_NOT_SALDO_Info"
        Me.btnPR_NOT_SALDO_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_SALDO_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_SALDO_Info.TabIndex = 262
        Me.btnPR_NOT_SALDO_Info.TabStop = False
        '
        'btnPR_NOT_CALC_Info
        '
        Me.btnPR_NOT_CALC_Info.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPR_NOT_CALC_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_CALC_Info.Image = My.Resources.img_Question_20x20
        Me.btnPR_NOT_CALC_Info.Location = New System.Drawing.Point(671, 437)
        Me.btnPR_NOT_CALC_Info.Name = "btnPR_NOT_CALC_Info"
        Me.btnPR_NOT_CALC_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_CALC_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_CALC_Info.TabIndex = 261
        Me.btnPR_NOT_CALC_Info.TabStop = False
        '
        'btnPrim_Info
        '
        Me.btnPrim_Info.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPrim_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrim_Info.Image = My.Resources.img_Question_20x20
        Me.btnPrim_Info.Location = New System.Drawing.Point(671, 412)
        Me.btnPrim_Info.Name = "btnPrim_Info"
        Me.btnPrim_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPrim_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPrim_Info.TabIndex = 260
        Me.btnPrim_Info.TabStop = False
        '
        'tbVEKSEL
        '
        Me.tbVEKSEL.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbVEKSEL.Location = New System.Drawing.Point(230, 362)
        Me.tbVEKSEL.MaxLength = 500
        Me.tbVEKSEL.Name = "tbVEKSEL"
        Me.tbVEKSEL.ReadOnly = True
        Me.tbVEKSEL.Size = New System.Drawing.Size(433, 20)
        Me.tbVEKSEL.TabIndex = 29
        '
        'tbPRIM_VBK_Full
        '
        Me.tbPRIM_VBK_Full.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPRIM_VBK_Full.Location = New System.Drawing.Point(229, 412)
        Me.tbPRIM_VBK_Full.MaxLength = 500
        Me.tbPRIM_VBK_Full.Name = "tbPRIM_VBK_Full"
        Me.tbPRIM_VBK_Full.ReadOnly = True
        Me.tbPRIM_VBK_Full.Size = New System.Drawing.Size(434, 20)
        Me.tbPRIM_VBK_Full.TabIndex = 31
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Location = New System.Drawing.Point(5, 412)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(218, 20)
        Me.Label65.TabIndex = 252
        Me.Label65.Text = "Итоговое примечание для ВБК"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(5, 387)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(218, 20)
        Me.Label45.TabIndex = 163
        Me.Label45.Text = "Примечание для ВБК"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbKOR
        '
        Me.gbKOR.Controls.Add(Me.btnKOR_info)
        Me.gbKOR.Controls.Add(Me.Label16)
        Me.gbKOR.Controls.Add(Me.tbN_KOR)
        Me.gbKOR.Controls.Add(Me.chkKOR)
        Me.gbKOR.Controls.Add(Me.Label80)
        Me.gbKOR.Controls.Add(Me.tbD_SPR_PREV)
        Me.gbKOR.Controls.Add(Me.Label35)
        Me.gbKOR.Controls.Add(Me.tbD_IZM_FOR_KOR)
        Me.gbKOR.Location = New System.Drawing.Point(2, 289)
        Me.gbKOR.Name = "gbKOR"
        Me.gbKOR.Size = New System.Drawing.Size(692, 67)
        Me.gbKOR.TabIndex = 24
        Me.gbKOR.TabStop = False
        '
        'btnKOR_info
        '
        Me.btnKOR_info.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnKOR_info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKOR_info.Image = My.Resources.img_Question_20x20
        Me.btnKOR_info.Location = New System.Drawing.Point(327, 17)
        Me.btnKOR_info.Name = "btnKOR_info"
        Me.btnKOR_info.Size = New System.Drawing.Size(20, 20)
        Me.btnKOR_info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnKOR_info.TabIndex = 260
        Me.btnKOR_info.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(6, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(215, 20)
        Me.Label16.TabIndex = 165
        Me.Label16.Text = "Дата ранее принятой СПД"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Enabled = False
        Me.tbN_KOR.Location = New System.Drawing.Point(596, 17)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(87, 20)
        Me.tbN_KOR.TabIndex = 27
        '
        'chkKOR
        '
        Me.chkKOR.AutoSize = True
        Me.chkKOR.Location = New System.Drawing.Point(6, -1)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(217, 17)
        Me.chkKOR.TabIndex = 25
        Me.chkKOR.Text = "Признак корректировки записи"
        Me.chkKOR.UseVisualStyleBackColor = True
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(369, 17)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(220, 20)
        Me.Label80.TabIndex = 137
        Me.Label80.Text = "Порядковый номер корректировки"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SPR_PREV
        '
        Me.tbD_SPR_PREV.Enabled = False
        Me.tbD_SPR_PREV.Location = New System.Drawing.Point(227, 17)
        Me.tbD_SPR_PREV.MaxLength = 10
        Me.tbD_SPR_PREV.Name = "tbD_SPR_PREV"
        Me.tbD_SPR_PREV.Size = New System.Drawing.Size(94, 20)
        Me.tbD_SPR_PREV.TabIndex = 26
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Location = New System.Drawing.Point(6, 42)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(297, 20)
        Me.Label35.TabIndex = 139
        Me.Label35.Text = "Дата документа-основания корректировки ПД"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_IZM_FOR_KOR
        '
        Me.tbD_IZM_FOR_KOR.Enabled = False
        Me.tbD_IZM_FOR_KOR.Location = New System.Drawing.Point(309, 42)
        Me.tbD_IZM_FOR_KOR.MaxLength = 10
        Me.tbD_IZM_FOR_KOR.Name = "tbD_IZM_FOR_KOR"
        Me.tbD_IZM_FOR_KOR.Size = New System.Drawing.Size(123, 20)
        Me.tbD_IZM_FOR_KOR.TabIndex = 28
        '
        'btnVEKSEL_Info
        '
        Me.btnVEKSEL_Info.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnVEKSEL_Info.Enabled = False
        Me.btnVEKSEL_Info.Image = My.Resources.img_Edit_16x16
        Me.btnVEKSEL_Info.Location = New System.Drawing.Point(667, 361)
        Me.btnVEKSEL_Info.Name = "btnVEKSEL_Info"
        Me.btnVEKSEL_Info.Size = New System.Drawing.Size(26, 22)
        Me.btnVEKSEL_Info.TabIndex = 162
        Me.btnVEKSEL_Info.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnVEKSEL_Info, "Подробности примечания для ВБК и СПД")
        '
        'chkPR_NOT_SALDO
        '
        Me.chkPR_NOT_SALDO.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chkPR_NOT_SALDO.Location = New System.Drawing.Point(650, 465)
        Me.chkPR_NOT_SALDO.Name = "chkPR_NOT_SALDO"
        Me.chkPR_NOT_SALDO.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_SALDO.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Location = New System.Drawing.Point(5, 462)
        Me.Label18.MinimumSize = New System.Drawing.Size(603, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(638, 20)
        Me.Label18.TabIndex = 159
        Me.Label18.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK_OZHID
        '
        Me.tbSUMK_OZHID.Enabled = False
        Me.tbSUMK_OZHID.Location = New System.Drawing.Point(543, 238)
        Me.tbSUMK_OZHID.MaxLength = 20
        Me.tbSUMK_OZHID.Name = "tbSUMK_OZHID"
        Me.tbSUMK_OZHID.Size = New System.Drawing.Size(149, 20)
        Me.tbSUMK_OZHID.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(371, 238)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(166, 20)
        Me.Label19.TabIndex = 158
        Me.Label19.Text = "в т.ч. по признаку 2 или 3"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSUMP_OZHID
        '
        Me.tbSUMP_OZHID.Enabled = False
        Me.tbSUMP_OZHID.Location = New System.Drawing.Point(543, 189)
        Me.tbSUMP_OZHID.MaxLength = 20
        Me.tbSUMP_OZHID.Name = "tbSUMP_OZHID"
        Me.tbSUMP_OZHID.Size = New System.Drawing.Size(149, 20)
        Me.tbSUMP_OZHID.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(371, 189)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(166, 20)
        Me.Label11.TabIndex = 157
        Me.Label11.Text = "в т.ч. по признаку 2 или 3"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbPR_N_RAZDEL_VBK
        '
        Me.lbPR_N_RAZDEL_VBK.BackColor = System.Drawing.Color.Silver
        Me.lbPR_N_RAZDEL_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(428, 14)
        Me.lbPR_N_RAZDEL_VBK.Name = "lbPR_N_RAZDEL_VBK"
        Me.lbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(195, 20)
        Me.lbPR_N_RAZDEL_VBK.TabIndex = 17
        Me.lbPR_N_RAZDEL_VBK.Text = "№ подраздела раздела III ВБК"
        Me.lbPR_N_RAZDEL_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbPR_N_RAZDEL_VBK.Visible = False
        '
        'tbPR_N_RAZDEL_VBK
        '
        Me.tbPR_N_RAZDEL_VBK.Enabled = False
        Me.tbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(629, 14)
        Me.tbPR_N_RAZDEL_VBK.MaxLength = 22
        Me.tbPR_N_RAZDEL_VBK.Name = "tbPR_N_RAZDEL_VBK"
        Me.tbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(62, 20)
        Me.tbPR_N_RAZDEL_VBK.TabIndex = 7
        Me.tbPR_N_RAZDEL_VBK.TabStop = False
        Me.tbPR_N_RAZDEL_VBK.Visible = False
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.Location = New System.Drawing.Point(666, 38)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(26, 22)
        Me.btnSelect.TabIndex = 8
        Me.btnSelect.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(5, 262)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(300, 21)
        Me.Label39.TabIndex = 155
        Me.Label39.Text = "Код страны грузоотправителя (грузополучателя)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS
        '
        Me.cmbKODS.Enabled = False
        Me.cmbKODS.Location = New System.Drawing.Point(311, 262)
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(76, 21)
        Me.cmbKODS.TabIndex = 22
        '
        'cmbName_KODS
        '
        Me.cmbName_KODS.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbName_KODS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbName_KODS.Enabled = False
        Me.cmbName_KODS.Location = New System.Drawing.Point(393, 262)
        Me.cmbName_KODS.Name = "cmbName_KODS"
        Me.cmbName_KODS.Size = New System.Drawing.Size(299, 21)
        Me.cmbName_KODS.TabIndex = 23
        Me.cmbName_KODS.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(5, 362)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(218, 20)
        Me.Label38.TabIndex = 154
        Me.Label38.Text = "Информация о векселе"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK
        '
        Me.tbPRIM_VBK.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPRIM_VBK.Location = New System.Drawing.Point(230, 387)
        Me.tbPRIM_VBK.MaxLength = 500
        Me.tbPRIM_VBK.Name = "tbPRIM_VBK"
        Me.tbPRIM_VBK.Size = New System.Drawing.Size(462, 20)
        Me.tbPRIM_VBK.TabIndex = 30
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Enabled = False
        Me.tbD_OZHID.Location = New System.Drawing.Point(229, 138)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(130, 20)
        Me.tbD_OZHID.TabIndex = 13
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Location = New System.Drawing.Point(5, 138)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(218, 20)
        Me.Label37.TabIndex = 153
        Me.Label37.Text = "Ожидаемый срок"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_POST
        '
        Me.cmbPRIZ_POST.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbPRIZ_POST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_POST.Enabled = False
        Me.cmbPRIZ_POST.Location = New System.Drawing.Point(229, 114)
        Me.cmbPRIZ_POST.Name = "cmbPRIZ_POST"
        Me.cmbPRIZ_POST.Size = New System.Drawing.Size(463, 21)
        Me.cmbPRIZ_POST.TabIndex = 12
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(5, 114)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(218, 21)
        Me.Label36.TabIndex = 152
        Me.Label36.Text = "Признак поставки"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(5, 487)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(218, 20)
        Me.Label8.TabIndex = 151
        Me.Label8.Text = "Особые отметки банка"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPrim.Location = New System.Drawing.Point(229, 487)
        Me.tbPrim.MaxLength = 500
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(463, 20)
        Me.tbPrim.TabIndex = 34
        '
        'chkPR_NOT_CALC
        '
        Me.chkPR_NOT_CALC.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.chkPR_NOT_CALC.Location = New System.Drawing.Point(650, 440)
        Me.chkPR_NOT_CALC.Name = "chkPR_NOT_CALC"
        Me.chkPR_NOT_CALC.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_CALC.TabIndex = 32
        '
        'Label20
        '
        Me.Label20.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(5, 437)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(638, 20)
        Me.Label20.TabIndex = 125
        Me.Label20.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(311, 213)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(381, 21)
        Me.cmbNameVALK.TabIndex = 19
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(229, 213)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(76, 21)
        Me.cmbVALK.TabIndex = 18
        '
        'tbSUMK
        '
        Me.tbSUMK.Location = New System.Drawing.Point(229, 238)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(130, 20)
        Me.tbSUMK.TabIndex = 20
        '
        'tbN_GTD
        '
        Me.tbN_GTD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbN_GTD.Location = New System.Drawing.Point(229, 39)
        Me.tbN_GTD.MaxLength = 100
        Me.tbN_GTD.Name = "tbN_GTD"
        Me.tbN_GTD.Size = New System.Drawing.Size(434, 20)
        Me.tbN_GTD.TabIndex = 8
        '
        'tbSUMP
        '
        Me.tbSUMP.Location = New System.Drawing.Point(229, 189)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(130, 20)
        Me.tbSUMP.TabIndex = 16
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(311, 163)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(381, 21)
        Me.cmbNameVALP.TabIndex = 15
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(229, 163)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(76, 21)
        Me.cmbVALP.TabIndex = 14
        '
        'cmbKODD
        '
        Me.cmbKODD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODD.Location = New System.Drawing.Point(229, 89)
        Me.cmbKODD.Name = "cmbKODD"
        Me.cmbKODD.Size = New System.Drawing.Size(94, 21)
        Me.cmbKODD.TabIndex = 10
        '
        'tbD_DOC
        '
        Me.tbD_DOC.Location = New System.Drawing.Point(229, 64)
        Me.tbD_DOC.MaxLength = 10
        Me.tbD_DOC.Name = "tbD_DOC"
        Me.tbD_DOC.Size = New System.Drawing.Size(94, 20)
        Me.tbD_DOC.TabIndex = 9
        '
        'tbNPP
        '
        Me.tbNPP.Location = New System.Drawing.Point(229, 15)
        Me.tbNPP.MaxLength = 20
        Me.tbNPP.Name = "tbNPP"
        Me.tbNPP.Size = New System.Drawing.Size(94, 20)
        Me.tbNPP.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(5, 238)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(218, 20)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Сумма в валюте контракта "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(5, 213)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(218, 21)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Валюта контракта "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(5, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(218, 20)
        Me.Label12.TabIndex = 72
        Me.Label12.Text = "Номер ПД"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(5, 188)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(218, 20)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Сумма в валюте документа"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(5, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(218, 21)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Валюта документа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(5, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(218, 21)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Код вида документа"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(5, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(218, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Дата ПД"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(5, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 20)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Номер п/п"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_911
        '
        Me.chkPR_911.Location = New System.Drawing.Point(320, 10)
        Me.chkPR_911.Name = "chkPR_911"
        Me.chkPR_911.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_911.TabIndex = 1
        Me.chkPR_911.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(7, 7)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(307, 20)
        Me.Label40.TabIndex = 162
        Me.Label40.Text = "Оформление на основании 181-И пункта 8.1.1"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(495, 655)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(110, 23)
        Me.cmdAdd.TabIndex = 8
        Me.cmdAdd.Text = "Добавить"
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(610, 655)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(110, 23)
        Me.cmbExit.TabIndex = 9
        Me.cmbExit.Text = "Закрыть"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(353, 20)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Уникальный номер контракта / кредитного договора"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(3, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(234, 20)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Дата представления справки в Банк"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(243, 55)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PRED_BANK.TabIndex = 3
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(6, 655)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(125, 23)
        Me.BtnAutor.TabIndex = 6
        Me.BtnAutor.Text = "Авторизовать"
        '
        'btnTuner
        '
        Me.btnTuner.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.btnTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnTuner.Location = New System.Drawing.Point(137, 655)
        Me.btnTuner.Name = "btnTuner"
        Me.btnTuner.Size = New System.Drawing.Size(125, 23)
        Me.btnTuner.TabIndex = 7
        Me.btnTuner.Text = "Настройка формы"
        '
        'tbUNI_ID
        '
        Me.tbUNI_ID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbUNI_ID.Enabled = False
        Me.tbUNI_ID.Location = New System.Drawing.Point(8, 482)
        Me.tbUNI_ID.MaxLength = 10
        Me.tbUNI_ID.Name = "tbUNI_ID"
        Me.tbUNI_ID.Size = New System.Drawing.Size(183, 20)
        Me.tbUNI_ID.TabIndex = 47
        Me.tbUNI_ID.Visible = False
        '
        'btnPrimShow
        '
        Me.btnPrimShow.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPrimShow.Enabled = False
        Me.btnPrimShow.Image = My.Resources.img_Zoom_16x16
        Me.btnPrimShow.Location = New System.Drawing.Point(654, 91)
        Me.btnPrimShow.Name = "btnPrimShow"
        Me.btnPrimShow.Size = New System.Drawing.Size(26, 22)
        Me.btnPrimShow.TabIndex = 14
        Me.btnPrimShow.TabStop = False
        Me.ToolTip.SetToolTip(Me.btnPrimShow, "Просмотреть")
        '
        'TabSPR_CONFIRM
        '
        Me.TabSPR_CONFIRM.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabNotVisible)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabOSNOV)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabDopInfo)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabUpolnom)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabDTInfo)
        Me.TabSPR_CONFIRM.Location = New System.Drawing.Point(6, 106)
        Me.TabSPR_CONFIRM.Name = "TabSPR_CONFIRM"
        Me.TabSPR_CONFIRM.SelectedIndex = 0
        Me.TabSPR_CONFIRM.Size = New System.Drawing.Size(714, 543)
        Me.TabSPR_CONFIRM.TabIndex = 5
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(706, 517)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.GBoxOsnov)
        Me.TabOSNOV.Controls.Add(Me.tbUNI_ID)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(706, 517)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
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
        Me.TabDopInfo.Controls.Add(Me.Label26)
        Me.TabDopInfo.Controls.Add(Me.chkPR_NEVOZVR)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PROC_PLAT)
        Me.TabDopInfo.Controls.Add(Me.Label25)
        Me.TabDopInfo.Controls.Add(Me.Label23)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PERERAB)
        Me.TabDopInfo.Controls.Add(Me.Label63)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PDT)
        Me.TabDopInfo.Controls.Add(Me.Label59)
        Me.TabDopInfo.Controls.Add(Me.gb168T)
        Me.TabDopInfo.Controls.Add(Me.chkPR_134)
        Me.TabDopInfo.Controls.Add(Me.Label41)
        Me.TabDopInfo.Controls.Add(Me.chkPR_911)
        Me.TabDopInfo.Controls.Add(Me.gbLoad)
        Me.TabDopInfo.Controls.Add(Me.gbSELNEZO)
        Me.TabDopInfo.Controls.Add(Me.Label40)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(706, 517)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
        '
        'gbTHIRD_PARTY
        '
        Me.gbTHIRD_PARTY.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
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
        Me.gbTHIRD_PARTY.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gbTHIRD_PARTY.Location = New System.Drawing.Point(7, 406)
        Me.gbTHIRD_PARTY.Name = "gbTHIRD_PARTY"
        Me.gbTHIRD_PARTY.Size = New System.Drawing.Size(687, 101)
        Me.gbTHIRD_PARTY.TabIndex = 12
        Me.gbTHIRD_PARTY.TabStop = False
        Me.gbTHIRD_PARTY.Text = "Сведения об исполнения обязательств третьим лицом (в пользу третьего лица)"
        '
        'tbTHIRD_PARTY_KODS_NAME
        '
        Me.tbTHIRD_PARTY_KODS_NAME.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbTHIRD_PARTY_KODS_NAME.Location = New System.Drawing.Point(363, 44)
        Me.tbTHIRD_PARTY_KODS_NAME.MaxLength = 0
        Me.tbTHIRD_PARTY_KODS_NAME.Name = "tbTHIRD_PARTY_KODS_NAME"
        Me.tbTHIRD_PARTY_KODS_NAME.ReadOnly = True
        Me.tbTHIRD_PARTY_KODS_NAME.Size = New System.Drawing.Size(316, 20)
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
        Me.btnFindThirdParty.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnFindThirdParty.Image = My.Resources.img_Find_16x16
        Me.btnFindThirdParty.Location = New System.Drawing.Point(625, 18)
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
        Me.btnAddThirdParty.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAddThirdParty.Image = My.Resources.img_Add_16x16
        Me.btnAddThirdParty.Location = New System.Drawing.Point(654, 18)
        Me.btnAddThirdParty.Name = "btnAddThirdParty"
        Me.btnAddThirdParty.Size = New System.Drawing.Size(26, 23)
        Me.btnAddThirdParty.TabIndex = 11
        Me.btnAddThirdParty.TabStop = False
        '
        'cmbTHIRD_PARTY
        '
        Me.cmbTHIRD_PARTY.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbTHIRD_PARTY.DisplayMember = "NAME"
        Me.cmbTHIRD_PARTY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTHIRD_PARTY.ItemHeight = 13
        Me.cmbTHIRD_PARTY.Location = New System.Drawing.Point(263, 18)
        Me.cmbTHIRD_PARTY.Name = "cmbTHIRD_PARTY"
        Me.cmbTHIRD_PARTY.Size = New System.Drawing.Size(357, 21)
        Me.cmbTHIRD_PARTY.TabIndex = 8
        Me.cmbTHIRD_PARTY.ValueMember = "THIRD_PARTY_ID"
        '
        'chkPR_FTS_LETTER
        '
        Me.chkPR_FTS_LETTER.Location = New System.Drawing.Point(320, 82)
        Me.chkPR_FTS_LETTER.Name = "chkPR_FTS_LETTER"
        Me.chkPR_FTS_LETTER.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_FTS_LETTER.TabIndex = 188
        Me.chkPR_FTS_LETTER.TabStop = False
        '
        'tbFTS_LETTER_NUMBER
        '
        Me.tbFTS_LETTER_NUMBER.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbFTS_LETTER_NUMBER.Enabled = False
        Me.tbFTS_LETTER_NUMBER.Location = New System.Drawing.Point(386, 78)
        Me.tbFTS_LETTER_NUMBER.MaxLength = 40
        Me.tbFTS_LETTER_NUMBER.Name = "tbFTS_LETTER_NUMBER"
        Me.tbFTS_LETTER_NUMBER.Size = New System.Drawing.Size(156, 20)
        Me.tbFTS_LETTER_NUMBER.TabIndex = 189
        '
        'tbFTS_LETTER_DATE
        '
        Me.tbFTS_LETTER_DATE.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.tbFTS_LETTER_DATE.Enabled = False
        Me.tbFTS_LETTER_DATE.Location = New System.Drawing.Point(603, 79)
        Me.tbFTS_LETTER_DATE.MaxLength = 10
        Me.tbFTS_LETTER_DATE.Name = "tbFTS_LETTER_DATE"
        Me.tbFTS_LETTER_DATE.Size = New System.Drawing.Size(97, 20)
        Me.tbFTS_LETTER_DATE.TabIndex = 190
        '
        'lbFTS_LETTER_DATE
        '
        Me.lbFTS_LETTER_DATE.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.lbFTS_LETTER_DATE.BackColor = System.Drawing.Color.Silver
        Me.lbFTS_LETTER_DATE.Enabled = False
        Me.lbFTS_LETTER_DATE.Location = New System.Drawing.Point(549, 78)
        Me.lbFTS_LETTER_DATE.Name = "lbFTS_LETTER_DATE"
        Me.lbFTS_LETTER_DATE.Size = New System.Drawing.Size(48, 20)
        Me.lbFTS_LETTER_DATE.TabIndex = 193
        Me.lbFTS_LETTER_DATE.Text = "от"
        Me.lbFTS_LETTER_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFTS_LETTER_NUMBER
        '
        Me.lbFTS_LETTER_NUMBER.BackColor = System.Drawing.Color.Silver
        Me.lbFTS_LETTER_NUMBER.Enabled = False
        Me.lbFTS_LETTER_NUMBER.Location = New System.Drawing.Point(342, 78)
        Me.lbFTS_LETTER_NUMBER.Name = "lbFTS_LETTER_NUMBER"
        Me.lbFTS_LETTER_NUMBER.Size = New System.Drawing.Size(38, 20)
        Me.lbFTS_LETTER_NUMBER.TabIndex = 192
        Me.lbFTS_LETTER_NUMBER.Text = "№"
        Me.lbFTS_LETTER_NUMBER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Location = New System.Drawing.Point(7, 79)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(307, 20)
        Me.Label26.TabIndex = 191
        Me.Label26.Text = "Ввод на основании письма из ФТС России"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NEVOZVR
        '
        Me.chkPR_NEVOZVR.Enabled = False
        Me.chkPR_NEVOZVR.Location = New System.Drawing.Point(461, 154)
        Me.chkPR_NEVOZVR.Name = "chkPR_NEVOZVR"
        Me.chkPR_NEVOZVR.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NEVOZVR.TabIndex = 182
        Me.chkPR_NEVOZVR.TabStop = False
        '
        'chkPR_PROC_PLAT
        '
        Me.chkPR_PROC_PLAT.Enabled = False
        Me.chkPR_PROC_PLAT.Location = New System.Drawing.Point(461, 130)
        Me.chkPR_PROC_PLAT.Name = "chkPR_PROC_PLAT"
        Me.chkPR_PROC_PLAT.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PROC_PLAT.TabIndex = 181
        Me.chkPR_PROC_PLAT.TabStop = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(7, 151)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(448, 20)
        Me.Label25.TabIndex = 180
        Me.Label25.Text = "Признак невозврата (признак «Ф»)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(7, 127)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(448, 20)
        Me.Label23.TabIndex = 179
        Me.Label23.Text = "Исполнение обязательств в счёт процентных платежей (признак «П»)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_PERERAB
        '
        Me.chkPR_PERERAB.Location = New System.Drawing.Point(461, 106)
        Me.chkPR_PERERAB.Name = "chkPR_PERERAB"
        Me.chkPR_PERERAB.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PERERAB.TabIndex = 177
        Me.chkPR_PERERAB.TabStop = False
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.Location = New System.Drawing.Point(7, 103)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(448, 20)
        Me.Label63.TabIndex = 178
        Me.Label63.Text = "Продукт переработки или ремонт оборудования"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_PDT
        '
        Me.chkPR_PDT.Location = New System.Drawing.Point(320, 58)
        Me.chkPR_PDT.Name = "chkPR_PDT"
        Me.chkPR_PDT.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PDT.TabIndex = 3
        Me.chkPR_PDT.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(7, 55)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(307, 20)
        Me.Label59.TabIndex = 176
        Me.Label59.Text = "Предварительное декларирование товаров"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gb168T
        '
        Me.gb168T.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gb168T.Controls.Add(Me.tbD_TAX)
        Me.gb168T.Controls.Add(Me.Label44)
        Me.gb168T.Controls.Add(Me.tbD_PRED_TAX)
        Me.gb168T.Controls.Add(Me.Label43)
        Me.gb168T.Controls.Add(Me.tbKONTR_SROK_168T)
        Me.gb168T.Controls.Add(Me.Label42)
        Me.gb168T.Controls.Add(Me.tbD_VVOZ_TOV)
        Me.gb168T.Controls.Add(Me.lbD_VVOZ_TOV)
        Me.gb168T.Enabled = False
        Me.gb168T.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gb168T.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gb168T.Location = New System.Drawing.Point(7, 181)
        Me.gb168T.Name = "gb168T"
        Me.gb168T.Size = New System.Drawing.Size(687, 73)
        Me.gb168T.TabIndex = 3
        Me.gb168T.TabStop = False
        Me.gb168T.Text = "Информация о ввозе товаров на территорию РФ и уплате косвенных налогов по ним"
        '
        'tbD_TAX
        '
        Me.tbD_TAX.Location = New System.Drawing.Point(584, 41)
        Me.tbD_TAX.MaxLength = 10
        Me.tbD_TAX.Name = "tbD_TAX"
        Me.tbD_TAX.Size = New System.Drawing.Size(97, 20)
        Me.tbD_TAX.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(375, 41)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(203, 20)
        Me.Label44.TabIndex = 19
        Me.Label44.Text = "Дата уплаты косвенных налогов"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_TAX
        '
        Me.tbD_PRED_TAX.Location = New System.Drawing.Point(254, 41)
        Me.tbD_PRED_TAX.MaxLength = 10
        Me.tbD_PRED_TAX.Name = "tbD_PRED_TAX"
        Me.tbD_PRED_TAX.Size = New System.Drawing.Size(97, 20)
        Me.tbD_PRED_TAX.TabIndex = 5
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(8, 41)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(240, 28)
        Me.Label43.TabIndex = 17
        Me.Label43.Text = "Дата представления в налоговый орган заявления о ввозе товаров "
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_168T
        '
        Me.tbKONTR_SROK_168T.Location = New System.Drawing.Point(584, 16)
        Me.tbKONTR_SROK_168T.MaxLength = 10
        Me.tbKONTR_SROK_168T.Name = "tbKONTR_SROK_168T"
        Me.tbKONTR_SROK_168T.ReadOnly = True
        Me.tbKONTR_SROK_168T.Size = New System.Drawing.Size(97, 20)
        Me.tbKONTR_SROK_168T.TabIndex = 4
        Me.tbKONTR_SROK_168T.TabStop = False
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(375, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(203, 20)
        Me.Label42.TabIndex = 15
        Me.Label42.Text = "Контрольный срок "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_VVOZ_TOV
        '
        Me.tbD_VVOZ_TOV.Location = New System.Drawing.Point(254, 16)
        Me.tbD_VVOZ_TOV.MaxLength = 10
        Me.tbD_VVOZ_TOV.Name = "tbD_VVOZ_TOV"
        Me.tbD_VVOZ_TOV.Size = New System.Drawing.Size(97, 20)
        Me.tbD_VVOZ_TOV.TabIndex = 4
        '
        'lbD_VVOZ_TOV
        '
        Me.lbD_VVOZ_TOV.BackColor = System.Drawing.Color.Silver
        Me.lbD_VVOZ_TOV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbD_VVOZ_TOV.Location = New System.Drawing.Point(8, 16)
        Me.lbD_VVOZ_TOV.Name = "lbD_VVOZ_TOV"
        Me.lbD_VVOZ_TOV.Size = New System.Drawing.Size(240, 20)
        Me.lbD_VVOZ_TOV.TabIndex = 14
        Me.lbD_VVOZ_TOV.Text = "Дата ввоза товаров"
        Me.lbD_VVOZ_TOV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_134
        '
        Me.chkPR_134.Location = New System.Drawing.Point(320, 34)
        Me.chkPR_134.Name = "chkPR_134"
        Me.chkPR_134.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_134.TabIndex = 2
        Me.chkPR_134.TabStop = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(7, 31)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(307, 20)
        Me.Label41.TabIndex = 164
        Me.Label41.Text = "Оформление на основании 181-И пункта 11.3"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbLoad
        '
        Me.gbLoad.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gbLoad.Controls.Add(Me.tbSPR_GUID)
        Me.gbLoad.Controls.Add(Me.txtSPR_GUID)
        Me.gbLoad.Controls.Add(Me.tbU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.txtU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.tbD_LOAD)
        Me.gbLoad.Controls.Add(Me.txtD_LOAD)
        Me.gbLoad.Controls.Add(Me.txtD_AUTHORISE)
        Me.gbLoad.Controls.Add(Me.tbD_AUTHORISE)
        Me.gbLoad.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gbLoad.Location = New System.Drawing.Point(7, 262)
        Me.gbLoad.Name = "gbLoad"
        Me.gbLoad.Size = New System.Drawing.Size(688, 90)
        Me.gbLoad.TabIndex = 10
        Me.gbLoad.TabStop = False
        Me.gbLoad.Text = "Информация о загрузке документа из другой информационной системы"
        '
        'tbSPR_GUID
        '
        Me.tbSPR_GUID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbSPR_GUID.Location = New System.Drawing.Point(286, 39)
        Me.tbSPR_GUID.MaxLength = 40
        Me.tbSPR_GUID.Name = "tbSPR_GUID"
        Me.tbSPR_GUID.Size = New System.Drawing.Size(395, 20)
        Me.tbSPR_GUID.TabIndex = 3
        '
        'txtSPR_GUID
        '
        Me.txtSPR_GUID.BackColor = System.Drawing.Color.Silver
        Me.txtSPR_GUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSPR_GUID.Location = New System.Drawing.Point(8, 39)
        Me.txtSPR_GUID.Name = "txtSPR_GUID"
        Me.txtSPR_GUID.Size = New System.Drawing.Size(272, 20)
        Me.txtSPR_GUID.TabIndex = 90
        Me.txtSPR_GUID.Text = "Уникальный идентификатор справки"
        Me.txtSPR_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(286, 63)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(395, 20)
        Me.tbU_ISB_ID.TabIndex = 4
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(8, 63)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(272, 20)
        Me.txtU_ISB_ID.TabIndex = 88
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор ПД"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Location = New System.Drawing.Point(163, 15)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(160, 20)
        Me.tbD_LOAD.TabIndex = 1
        Me.tbD_LOAD.TabStop = False
        '
        'txtD_LOAD
        '
        Me.txtD_LOAD.BackColor = System.Drawing.Color.Silver
        Me.txtD_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_LOAD.Location = New System.Drawing.Point(8, 15)
        Me.txtD_LOAD.Name = "txtD_LOAD"
        Me.txtD_LOAD.Size = New System.Drawing.Size(152, 20)
        Me.txtD_LOAD.TabIndex = 19
        Me.txtD_LOAD.Text = "Дата и время загрузки"
        Me.txtD_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_AUTHORISE
        '
        Me.txtD_AUTHORISE.BackColor = System.Drawing.Color.Silver
        Me.txtD_AUTHORISE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_AUTHORISE.Location = New System.Drawing.Point(342, 15)
        Me.txtD_AUTHORISE.Name = "txtD_AUTHORISE"
        Me.txtD_AUTHORISE.Size = New System.Drawing.Size(175, 20)
        Me.txtD_AUTHORISE.TabIndex = 20
        Me.txtD_AUTHORISE.Text = "Дата и время авторизации"
        Me.txtD_AUTHORISE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(521, 15)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(160, 20)
        Me.tbD_AUTHORISE.TabIndex = 2
        Me.tbD_AUTHORISE.TabStop = False
        '
        'gbSELNEZO
        '
        Me.gbSELNEZO.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gbSELNEZO.Controls.Add(Me.tbNPP_SELNEZO)
        Me.gbSELNEZO.Controls.Add(Me.tbSPR_ID_SELNEZO)
        Me.gbSELNEZO.Controls.Add(Me.Label21)
        Me.gbSELNEZO.Controls.Add(Me.Label22)
        Me.gbSELNEZO.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gbSELNEZO.Location = New System.Drawing.Point(7, 355)
        Me.gbSELNEZO.Name = "gbSELNEZO"
        Me.gbSELNEZO.Size = New System.Drawing.Size(687, 45)
        Me.gbSELNEZO.TabIndex = 11
        Me.gbSELNEZO.TabStop = False
        Me.gbSELNEZO.Text = "Информация о документе в ВК УВЭД"
        '
        'tbNPP_SELNEZO
        '
        Me.tbNPP_SELNEZO.Location = New System.Drawing.Point(286, 17)
        Me.tbNPP_SELNEZO.Name = "tbNPP_SELNEZO"
        Me.tbNPP_SELNEZO.ReadOnly = True
        Me.tbNPP_SELNEZO.Size = New System.Drawing.Size(66, 20)
        Me.tbNPP_SELNEZO.TabIndex = 53
        Me.tbNPP_SELNEZO.TabStop = False
        '
        'tbSPR_ID_SELNEZO
        '
        Me.tbSPR_ID_SELNEZO.Location = New System.Drawing.Point(118, 17)
        Me.tbSPR_ID_SELNEZO.Name = "tbSPR_ID_SELNEZO"
        Me.tbSPR_ID_SELNEZO.ReadOnly = True
        Me.tbSPR_ID_SELNEZO.Size = New System.Drawing.Size(66, 20)
        Me.tbSPR_ID_SELNEZO.TabIndex = 51
        Me.tbSPR_ID_SELNEZO.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(104, 20)
        Me.Label21.TabIndex = 19
        Me.Label21.Text = "Справка №"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(192, 17)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 20)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Строка №"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabUpolnom
        '
        Me.TabUpolnom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabUpolnom.Controls.Add(Me.GroupBox7)
        Me.TabUpolnom.Controls.Add(Me.GroupBox6)
        Me.TabUpolnom.Controls.Add(Me.GroupBox5)
        Me.TabUpolnom.Location = New System.Drawing.Point(4, 22)
        Me.TabUpolnom.Name = "TabUpolnom"
        Me.TabUpolnom.Size = New System.Drawing.Size(706, 517)
        Me.TabUpolnom.TabIndex = 3
        Me.TabUpolnom.Text = "3. Подписи уполномоченных лиц"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(685, 72)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(565, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(565, 20)
        Me.tbDOLUpolnomR2.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 20)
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
        Me.Label31.Location = New System.Drawing.Point(8, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(685, 72)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR1.MaxLength = 100
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(565, 20)
        Me.tbDOLUpolnomR1.TabIndex = 4
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(565, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 5
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 44)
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
        Me.Label29.Location = New System.Drawing.Point(8, 20)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Должность"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(685, 72)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomB.MaxLength = 100
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(565, 20)
        Me.tbDOLUpolnomB.TabIndex = 1
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(565, 21)
        Me.cmbFIOUpolnomB.TabIndex = 2
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 44)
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
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(96, 20)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Должность"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabDTInfo
        '
        Me.TabDTInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabDTInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDTInfo.Controls.Add(Me.GroupBox1)
        Me.TabDTInfo.Controls.Add(Me.tbPR1_DU)
        Me.TabDTInfo.Controls.Add(Me.Label68)
        Me.TabDTInfo.Controls.Add(Me.Label69)
        Me.TabDTInfo.Controls.Add(Me.tbPR_DU)
        Me.TabDTInfo.Controls.Add(Me.gbFTS_Load)
        Me.TabDTInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDTInfo.Name = "TabDTInfo"
        Me.TabDTInfo.Size = New System.Drawing.Size(706, 517)
        Me.TabDTInfo.TabIndex = 4
        Me.TabDTInfo.Text = "4. Информация ДТ"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox1.Controls.Add(Me.tbPR_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM2_N_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM2_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM1_N_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM1_265FZ)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 207)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(685, 175)
        Me.GroupBox1.TabIndex = 195
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
        '
        'tbPR_265FZ
        '
        Me.tbPR_265FZ.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPR_265FZ.Location = New System.Drawing.Point(243, 27)
        Me.tbPR_265FZ.Multiline = True
        Me.tbPR_265FZ.Name = "tbPR_265FZ"
        Me.tbPR_265FZ.ReadOnly = True
        Me.tbPR_265FZ.Size = New System.Drawing.Size(436, 35)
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
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(7, 143)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(438, 20)
        Me.Label49.TabIndex = 15
        Me.Label49.Text = "Стоимость невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(8, 118)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(437, 20)
        Me.Label50.TabIndex = 14
        Me.Label50.Text = "Стоимость товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(7, 93)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(438, 20)
        Me.Label48.TabIndex = 13
        Me.Label48.Text = "Стоимость невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 68)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(437, 20)
        Me.Label47.TabIndex = 12
        Me.Label47.Text = "Стоимость товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 27)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(229, 20)
        Me.Label46.TabIndex = 11
        Me.Label46.Text = "Признак группы кодов ТН ВЭД"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR1_DU
        '
        Me.tbPR1_DU.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPR1_DU.Location = New System.Drawing.Point(393, 33)
        Me.tbPR1_DU.Name = "tbPR1_DU"
        Me.tbPR1_DU.ReadOnly = True
        Me.tbPR1_DU.Size = New System.Drawing.Size(298, 20)
        Me.tbPR1_DU.TabIndex = 194
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(13, 10)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(374, 20)
        Me.Label68.TabIndex = 191
        Me.Label68.Text = "Признак особенностей учёта информации по ДТ"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(13, 33)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(374, 36)
        Me.Label69.TabIndex = 192
        Me.Label69.Text = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_DU
        '
        Me.tbPR_DU.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPR_DU.Location = New System.Drawing.Point(393, 10)
        Me.tbPR_DU.Name = "tbPR_DU"
        Me.tbPR_DU.ReadOnly = True
        Me.tbPR_DU.Size = New System.Drawing.Size(298, 20)
        Me.tbPR_DU.TabIndex = 193
        '
        'gbFTS_Load
        '
        Me.gbFTS_Load.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gbFTS_Load.Controls.Add(Me.tbN_KOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.lbN_KOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.btnShowGTD)
        Me.gbFTS_Load.Controls.Add(Me.lbKOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.btnPrimShow)
        Me.gbFTS_Load.Controls.Add(Me.tbPRIM_VBK_GR12)
        Me.gbFTS_Load.Controls.Add(Me.lbPRIM_VBK_GR12)
        Me.gbFTS_Load.Controls.Add(Me.chkKOR_GTD)
        Me.gbFTS_Load.Controls.Add(Me.tbLAST_D_LOAD_GTD)
        Me.gbFTS_Load.Controls.Add(Me.Label53)
        Me.gbFTS_Load.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gbFTS_Load.Location = New System.Drawing.Point(6, 81)
        Me.gbFTS_Load.Name = "gbFTS_Load"
        Me.gbFTS_Load.Size = New System.Drawing.Size(685, 120)
        Me.gbFTS_Load.TabIndex = 13
        Me.gbFTS_Load.TabStop = False
        Me.gbFTS_Load.Text = "Информация о загрузке ДТ из ФТС России"
        '
        'tbN_KOR_GTD
        '
        Me.tbN_KOR_GTD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbN_KOR_GTD.Location = New System.Drawing.Point(243, 66)
        Me.tbN_KOR_GTD.MaxLength = 0
        Me.tbN_KOR_GTD.Name = "tbN_KOR_GTD"
        Me.tbN_KOR_GTD.ReadOnly = True
        Me.tbN_KOR_GTD.Size = New System.Drawing.Size(107, 20)
        Me.tbN_KOR_GTD.TabIndex = 27
        Me.tbN_KOR_GTD.TabStop = False
        '
        'lbN_KOR_GTD
        '
        Me.lbN_KOR_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbN_KOR_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbN_KOR_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbN_KOR_GTD.Location = New System.Drawing.Point(8, 66)
        Me.lbN_KOR_GTD.Name = "lbN_KOR_GTD"
        Me.lbN_KOR_GTD.Size = New System.Drawing.Size(229, 20)
        Me.lbN_KOR_GTD.TabIndex = 26
        Me.lbN_KOR_GTD.Text = "Номер корректировки ДТ"
        Me.lbN_KOR_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShowGTD
        '
        Me.btnShowGTD.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btnShowGTD.Enabled = False
        Me.btnShowGTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnShowGTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowGTD.Location = New System.Drawing.Point(497, 14)
        Me.btnShowGTD.Name = "btnShowGTD"
        Me.btnShowGTD.Size = New System.Drawing.Size(182, 22)
        Me.btnShowGTD.TabIndex = 25
        Me.btnShowGTD.Text = "Детализация ДТ"
        Me.btnShowGTD.UseVisualStyleBackColor = True
        '
        'lbKOR_GTD
        '
        Me.lbKOR_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbKOR_GTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbKOR_GTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbKOR_GTD.Location = New System.Drawing.Point(8, 41)
        Me.lbKOR_GTD.Name = "lbKOR_GTD"
        Me.lbKOR_GTD.Size = New System.Drawing.Size(229, 20)
        Me.lbKOR_GTD.TabIndex = 21
        Me.lbKOR_GTD.Text = "Признак изменения ДТ"
        Me.lbKOR_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK_GR12
        '
        Me.tbPRIM_VBK_GR12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPRIM_VBK_GR12.Location = New System.Drawing.Point(451, 92)
        Me.tbPRIM_VBK_GR12.MaxLength = 0
        Me.tbPRIM_VBK_GR12.Name = "tbPRIM_VBK_GR12"
        Me.tbPRIM_VBK_GR12.ReadOnly = True
        Me.tbPRIM_VBK_GR12.Size = New System.Drawing.Size(197, 20)
        Me.tbPRIM_VBK_GR12.TabIndex = 16
        Me.tbPRIM_VBK_GR12.TabStop = False
        '
        'lbPRIM_VBK_GR12
        '
        Me.lbPRIM_VBK_GR12.BackColor = System.Drawing.Color.Silver
        Me.lbPRIM_VBK_GR12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPRIM_VBK_GR12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPRIM_VBK_GR12.Location = New System.Drawing.Point(8, 92)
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
        Me.chkKOR_GTD.Location = New System.Drawing.Point(243, 47)
        Me.chkKOR_GTD.Name = "chkKOR_GTD"
        Me.chkKOR_GTD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkKOR_GTD.Size = New System.Drawing.Size(15, 14)
        Me.chkKOR_GTD.TabIndex = 15
        Me.chkKOR_GTD.UseVisualStyleBackColor = False
        '
        'tbLAST_D_LOAD_GTD
        '
        Me.tbLAST_D_LOAD_GTD.Location = New System.Drawing.Point(243, 16)
        Me.tbLAST_D_LOAD_GTD.MaxLength = 10
        Me.tbLAST_D_LOAD_GTD.Name = "tbLAST_D_LOAD_GTD"
        Me.tbLAST_D_LOAD_GTD.ReadOnly = True
        Me.tbLAST_D_LOAD_GTD.Size = New System.Drawing.Size(107, 20)
        Me.tbLAST_D_LOAD_GTD.TabIndex = 14
        Me.tbLAST_D_LOAD_GTD.TabStop = False
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(8, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(229, 20)
        Me.Label53.TabIndex = 10
        Me.Label53.Text = "Дата последней загрузки"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(30, 79)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(207, 20)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Дата принятия справки Банком"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(243, 80)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(104, 20)
        Me.tbD_ACCEPT.TabIndex = 4
        '
        'cmbUK
        '
        Me.cmbUK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUK.FormattingEnabled = True
        Me.cmbUK.Location = New System.Drawing.Point(387, 29)
        Me.cmbUK.Name = "cmbUK"
        Me.cmbUK.Size = New System.Drawing.Size(267, 21)
        Me.cmbUK.TabIndex = 2
        '
        'FrmSPR_CONFIRMD_181I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(728, 684)
        Me.Controls.Add(Me.cmbUK)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbD_ACCEPT)
        Me.Controls.Add(Me.TabSPR_CONFIRM)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.tbD_PRED_BANK)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbNumberSpravki)
        Me.Controls.Add(Me.btnTuner)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.ico_SPD
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(656, 616)
        Me.Name = "FrmSPR_CONFIRMD_181I"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GBoxOsnov.ResumeLayout(False)
        Me.GBoxOsnov.PerformLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbKOR.ResumeLayout(False)
        Me.gbKOR.PerformLayout()
        CType(Me.btnKOR_info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_CONFIRM.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.TabOSNOV.PerformLayout()
        Me.TabDopInfo.ResumeLayout(False)
        Me.TabDopInfo.PerformLayout()
        Me.gbTHIRD_PARTY.ResumeLayout(False)
        Me.gbTHIRD_PARTY.PerformLayout()
        Me.gb168T.ResumeLayout(False)
        Me.gb168T.PerformLayout()
        Me.gbLoad.ResumeLayout(False)
        Me.gbLoad.PerformLayout()
        Me.gbSELNEZO.ResumeLayout(False)
        Me.gbSELNEZO.PerformLayout()
        Me.TabUpolnom.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabDTInfo.ResumeLayout(False)
        Me.TabDTInfo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbFTS_Load.ResumeLayout(False)
        Me.gbFTS_Load.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
