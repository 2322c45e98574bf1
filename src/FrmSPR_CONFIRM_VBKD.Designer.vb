Partial Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tbNPP_VBK = New System.Windows.Forms.TextBox()
        Me.tbN_PS = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.gbOplata_VBK = New System.Windows.Forms.GroupBox()
        Me.btnPR_NOT_SALDO_Info = New System.Windows.Forms.PictureBox()
        Me.btnPR_NOT_CALC_Info = New System.Windows.Forms.PictureBox()
        Me.btnPRIM_VBK_Info = New System.Windows.Forms.PictureBox()
        Me.tbPRIM_VBK_Full = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.btnVEKSEL_Info = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbVEKSEL = New System.Windows.Forms.TextBox()
        Me.cmbPRIZ_138 = New System.Windows.Forms.ComboBox()
        Me.tbN_KOR = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lbPR_N_RAZDEL_VBK = New System.Windows.Forms.Label()
        Me.tbPR_N_RAZDEL_VBK = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkPR_NOT_SALDO = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.tbSUMK_OZHID = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbSUMP_OZHID = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkPR_NOT_CALC = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbKODS = New System.Windows.Forms.ComboBox()
        Me.cmbName_KODS = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbPRIM_VBK = New System.Windows.Forms.TextBox()
        Me.tbD_OZHID = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_POST = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkKOR = New System.Windows.Forms.CheckBox()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.tbSUMP = New System.Windows.Forms.TextBox()
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox()
        Me.cmbVALP = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbKODD = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbD_DOC = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbN_GTD = New System.Windows.Forms.TextBox()
        Me.lbN_GTD = New System.Windows.Forms.Label()
        Me.tbREGNB_KOR2 = New System.Windows.Forms.TextBox()
        Me.tbREGNB_KOR1 = New System.Windows.Forms.TextBox()
        Me.tbREGNB2 = New System.Windows.Forms.TextBox()
        Me.tbREGNB1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.ToolTipKODD = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.txtU_ISB_ID = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tbPR_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM2_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_N_265FZ = New System.Windows.Forms.TextBox()
        Me.tbSUM1_265FZ = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tbPR1_DU = New System.Windows.Forms.TextBox()
        Me.tbPR_DU = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.chkPR_NEVOZVR = New System.Windows.Forms.CheckBox()
        Me.chkPR_PROC_PLAT = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkPR_134 = New System.Windows.Forms.CheckBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.chkPR_911 = New System.Windows.Forms.CheckBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.grpFTS_INF = New System.Windows.Forms.GroupBox()
        Me.btnShowGTD = New System.Windows.Forms.Button()
        Me.btnPrimShow = New System.Windows.Forms.Button()
        Me.tbPRIM_VBK_GR12 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tbLAST_D_LOAD_GTD = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.gbOplata_VBK.SuspendLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPRIM_VBK_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSPR_CONFIRM.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.gbTHIRD_PARTY.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpFTS_INF.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(473, -10)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(81, 20)
        Me.Label20.TabIndex = 168
        Me.Label20.Text = "Номер п/п"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Visible = False
        '
        'tbNPP_VBK
        '
        Me.tbNPP_VBK.Enabled = False
        Me.tbNPP_VBK.Location = New System.Drawing.Point(560, -10)
        Me.tbNPP_VBK.MaxLength = 20
        Me.tbNPP_VBK.Name = "tbNPP_VBK"
        Me.tbNPP_VBK.Size = New System.Drawing.Size(41, 20)
        Me.tbNPP_VBK.TabIndex = 0
        Me.tbNPP_VBK.Visible = False
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Enabled = False
        Me.tbN_PS.Location = New System.Drawing.Point(233, 13)
        Me.tbN_PS.MaxLength = 20
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(459, 20)
        Me.tbN_PS.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(9, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(219, 20)
        Me.Label13.TabIndex = 170
        Me.Label13.Text = "Номер УК ( ПС )"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbOplata_VBK
        '
        Me.gbOplata_VBK.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbOplata_VBK.Controls.Add(Me.btnPR_NOT_SALDO_Info)
        Me.gbOplata_VBK.Controls.Add(Me.btnPR_NOT_CALC_Info)
        Me.gbOplata_VBK.Controls.Add(Me.btnPRIM_VBK_Info)
        Me.gbOplata_VBK.Controls.Add(Me.tbPRIM_VBK_Full)
        Me.gbOplata_VBK.Controls.Add(Me.Label65)
        Me.gbOplata_VBK.Controls.Add(Me.btnVEKSEL_Info)
        Me.gbOplata_VBK.Controls.Add(Me.Label17)
        Me.gbOplata_VBK.Controls.Add(Me.tbVEKSEL)
        Me.gbOplata_VBK.Controls.Add(Me.cmbPRIZ_138)
        Me.gbOplata_VBK.Controls.Add(Me.tbN_KOR)
        Me.gbOplata_VBK.Controls.Add(Me.Label12)
        Me.gbOplata_VBK.Controls.Add(Me.lbPR_N_RAZDEL_VBK)
        Me.gbOplata_VBK.Controls.Add(Me.tbPR_N_RAZDEL_VBK)
        Me.gbOplata_VBK.Controls.Add(Me.Label5)
        Me.gbOplata_VBK.Controls.Add(Me.chkPR_NOT_SALDO)
        Me.gbOplata_VBK.Controls.Add(Me.Label42)
        Me.gbOplata_VBK.Controls.Add(Me.tbSUMK_OZHID)
        Me.gbOplata_VBK.Controls.Add(Me.Label19)
        Me.gbOplata_VBK.Controls.Add(Me.tbSUMP_OZHID)
        Me.gbOplata_VBK.Controls.Add(Me.Label8)
        Me.gbOplata_VBK.Controls.Add(Me.chkPR_NOT_CALC)
        Me.gbOplata_VBK.Controls.Add(Me.Label39)
        Me.gbOplata_VBK.Controls.Add(Me.cmbKODS)
        Me.gbOplata_VBK.Controls.Add(Me.cmbName_KODS)
        Me.gbOplata_VBK.Controls.Add(Me.Label38)
        Me.gbOplata_VBK.Controls.Add(Me.tbPRIM_VBK)
        Me.gbOplata_VBK.Controls.Add(Me.tbD_OZHID)
        Me.gbOplata_VBK.Controls.Add(Me.Label37)
        Me.gbOplata_VBK.Controls.Add(Me.cmbPRIZ_POST)
        Me.gbOplata_VBK.Controls.Add(Me.Label36)
        Me.gbOplata_VBK.Controls.Add(Me.Label4)
        Me.gbOplata_VBK.Controls.Add(Me.chkKOR)
        Me.gbOplata_VBK.Controls.Add(Me.cmbNameVALK)
        Me.gbOplata_VBK.Controls.Add(Me.cmbVALK)
        Me.gbOplata_VBK.Controls.Add(Me.tbSUMK)
        Me.gbOplata_VBK.Controls.Add(Me.tbSUMP)
        Me.gbOplata_VBK.Controls.Add(Me.cmbNameVALP)
        Me.gbOplata_VBK.Controls.Add(Me.cmbVALP)
        Me.gbOplata_VBK.Controls.Add(Me.Label15)
        Me.gbOplata_VBK.Controls.Add(Me.Label14)
        Me.gbOplata_VBK.Controls.Add(Me.Label10)
        Me.gbOplata_VBK.Controls.Add(Me.Label9)
        Me.gbOplata_VBK.Controls.Add(Me.cmbDIRECTION)
        Me.gbOplata_VBK.Controls.Add(Me.Label11)
        Me.gbOplata_VBK.Controls.Add(Me.cmbKODD)
        Me.gbOplata_VBK.Controls.Add(Me.Label7)
        Me.gbOplata_VBK.Controls.Add(Me.tbD_DOC)
        Me.gbOplata_VBK.Controls.Add(Me.Label6)
        Me.gbOplata_VBK.Controls.Add(Me.tbN_GTD)
        Me.gbOplata_VBK.Controls.Add(Me.lbN_GTD)
        Me.gbOplata_VBK.Controls.Add(Me.tbREGNB_KOR2)
        Me.gbOplata_VBK.Controls.Add(Me.tbREGNB_KOR1)
        Me.gbOplata_VBK.Controls.Add(Me.tbREGNB2)
        Me.gbOplata_VBK.Controls.Add(Me.tbREGNB1)
        Me.gbOplata_VBK.Controls.Add(Me.Label3)
        Me.gbOplata_VBK.Controls.Add(Me.Label16)
        Me.gbOplata_VBK.Controls.Add(Me.Label2)
        Me.gbOplata_VBK.Controls.Add(Me.Label43)
        Me.gbOplata_VBK.Controls.Add(Me.Label1)
        Me.gbOplata_VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbOplata_VBK.Location = New System.Drawing.Point(4, 37)
        Me.gbOplata_VBK.MinimumSize = New System.Drawing.Size(676, 456)
        Me.gbOplata_VBK.Name = "gbOplata_VBK"
        Me.gbOplata_VBK.Size = New System.Drawing.Size(696, 503)
        Me.gbOplata_VBK.TabIndex = 171
        Me.gbOplata_VBK.TabStop = False
        '
        'btnPR_NOT_SALDO_Info
        '
        Me.btnPR_NOT_SALDO_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPR_NOT_SALDO_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_SALDO_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPR_NOT_SALDO_Info.Location = New System.Drawing.Point(669, 478)
        Me.btnPR_NOT_SALDO_Info.Name = "btnPR_NOT_SALDO_Info"
        Me.btnPR_NOT_SALDO_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_SALDO_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_SALDO_Info.TabIndex = 257
        Me.btnPR_NOT_SALDO_Info.TabStop = False
        '
        'btnPR_NOT_CALC_Info
        '
        Me.btnPR_NOT_CALC_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPR_NOT_CALC_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPR_NOT_CALC_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPR_NOT_CALC_Info.Location = New System.Drawing.Point(669, 454)
        Me.btnPR_NOT_CALC_Info.Name = "btnPR_NOT_CALC_Info"
        Me.btnPR_NOT_CALC_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPR_NOT_CALC_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPR_NOT_CALC_Info.TabIndex = 256
        Me.btnPR_NOT_CALC_Info.TabStop = False
        '
        'btnPRIM_VBK_Info
        '
        Me.btnPRIM_VBK_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPRIM_VBK_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPRIM_VBK_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPRIM_VBK_Info.Location = New System.Drawing.Point(669, 382)
        Me.btnPRIM_VBK_Info.Name = "btnPRIM_VBK_Info"
        Me.btnPRIM_VBK_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPRIM_VBK_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPRIM_VBK_Info.TabIndex = 255
        Me.btnPRIM_VBK_Info.TabStop = False
        '
        'tbPRIM_VBK_Full
        '
        Me.tbPRIM_VBK_Full.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK_Full.Location = New System.Drawing.Point(229, 382)
        Me.tbPRIM_VBK_Full.MaxLength = 500
        Me.tbPRIM_VBK_Full.Name = "tbPRIM_VBK_Full"
        Me.tbPRIM_VBK_Full.ReadOnly = True
        Me.tbPRIM_VBK_Full.Size = New System.Drawing.Size(430, 20)
        Me.tbPRIM_VBK_Full.TabIndex = 23
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Location = New System.Drawing.Point(6, 382)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(218, 20)
        Me.Label65.TabIndex = 253
        Me.Label65.Text = "Итоговое примечание для ВБК"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnVEKSEL_Info
        '
        Me.btnVEKSEL_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVEKSEL_Info.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnVEKSEL_Info.Enabled = False
        Me.btnVEKSEL_Info.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnVEKSEL_Info.Location = New System.Drawing.Point(665, 333)
        Me.btnVEKSEL_Info.Name = "btnVEKSEL_Info"
        Me.btnVEKSEL_Info.Size = New System.Drawing.Size(26, 22)
        Me.btnVEKSEL_Info.TabIndex = 251
        Me.btnVEKSEL_Info.TabStop = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Location = New System.Drawing.Point(6, 334)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(217, 20)
        Me.Label17.TabIndex = 249
        Me.Label17.Text = "Информация о векселе"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVEKSEL
        '
        Me.tbVEKSEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVEKSEL.Location = New System.Drawing.Point(229, 334)
        Me.tbVEKSEL.MaxLength = 500
        Me.tbVEKSEL.Name = "tbVEKSEL"
        Me.tbVEKSEL.ReadOnly = True
        Me.tbVEKSEL.Size = New System.Drawing.Size(430, 20)
        Me.tbVEKSEL.TabIndex = 21
        '
        'cmbPRIZ_138
        '
        Me.cmbPRIZ_138.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_138.FormattingEnabled = True
        Me.cmbPRIZ_138.Location = New System.Drawing.Point(275, 16)
        Me.cmbPRIZ_138.Name = "cmbPRIZ_138"
        Me.cmbPRIZ_138.Size = New System.Drawing.Size(72, 21)
        Me.cmbPRIZ_138.TabIndex = 246
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Enabled = False
        Me.tbN_KOR.Location = New System.Drawing.Point(488, 310)
        Me.tbN_KOR.MaxLength = 22
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(64, 20)
        Me.tbN_KOR.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(251, 310)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(231, 20)
        Me.Label12.TabIndex = 245
        Me.Label12.Text = "Порядковый номер корректировки"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbPR_N_RAZDEL_VBK
        '
        Me.lbPR_N_RAZDEL_VBK.BackColor = System.Drawing.Color.Silver
        Me.lbPR_N_RAZDEL_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(493, 16)
        Me.lbPR_N_RAZDEL_VBK.Name = "lbPR_N_RAZDEL_VBK"
        Me.lbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(128, 20)
        Me.lbPR_N_RAZDEL_VBK.TabIndex = 17
        Me.lbPR_N_RAZDEL_VBK.Text = "№ подраздела ВБК"
        Me.lbPR_N_RAZDEL_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR_N_RAZDEL_VBK
        '
        Me.tbPR_N_RAZDEL_VBK.Enabled = False
        Me.tbPR_N_RAZDEL_VBK.Location = New System.Drawing.Point(627, 16)
        Me.tbPR_N_RAZDEL_VBK.MaxLength = 22
        Me.tbPR_N_RAZDEL_VBK.Name = "tbPR_N_RAZDEL_VBK"
        Me.tbPR_N_RAZDEL_VBK.Size = New System.Drawing.Size(63, 20)
        Me.tbPR_N_RAZDEL_VBK.TabIndex = 9
        Me.tbPR_N_RAZDEL_VBK.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(6, 454)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(637, 20)
        Me.Label5.TabIndex = 242
        Me.Label5.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не п" &
    "оказывать в ВБК"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NOT_SALDO
        '
        Me.chkPR_NOT_SALDO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPR_NOT_SALDO.Location = New System.Drawing.Point(647, 481)
        Me.chkPR_NOT_SALDO.Name = "chkPR_NOT_SALDO"
        Me.chkPR_NOT_SALDO.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_SALDO.TabIndex = 29
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Location = New System.Drawing.Point(6, 478)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(637, 20)
        Me.Label42.TabIndex = 240
        Me.Label42.Text = "Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK_OZHID
        '
        Me.tbSUMK_OZHID.Enabled = False
        Me.tbSUMK_OZHID.Location = New System.Drawing.Point(546, 262)
        Me.tbSUMK_OZHID.MaxLength = 20
        Me.tbSUMK_OZHID.Name = "tbSUMK_OZHID"
        Me.tbSUMK_OZHID.Size = New System.Drawing.Size(144, 20)
        Me.tbSUMK_OZHID.TabIndex = 16
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(369, 262)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 20)
        Me.Label19.TabIndex = 239
        Me.Label19.Text = "в т.ч. по признаку 2 или 3"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMP_OZHID
        '
        Me.tbSUMP_OZHID.Enabled = False
        Me.tbSUMP_OZHID.Location = New System.Drawing.Point(546, 214)
        Me.tbSUMP_OZHID.MaxLength = 20
        Me.tbSUMP_OZHID.Name = "tbSUMP_OZHID"
        Me.tbSUMP_OZHID.Size = New System.Drawing.Size(144, 20)
        Me.tbSUMP_OZHID.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(369, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(171, 20)
        Me.Label8.TabIndex = 237
        Me.Label8.Text = "в т.ч. по признаку 2 или 3"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NOT_CALC
        '
        Me.chkPR_NOT_CALC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPR_NOT_CALC.Location = New System.Drawing.Point(647, 458)
        Me.chkPR_NOT_CALC.Name = "chkPR_NOT_CALC"
        Me.chkPR_NOT_CALC.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NOT_CALC.TabIndex = 28
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(6, 286)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(306, 21)
        Me.Label39.TabIndex = 234
        Me.Label39.Text = "Код страны грузоотправителя (грузополучателя)"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS
        '
        Me.cmbKODS.Enabled = False
        Me.cmbKODS.Location = New System.Drawing.Point(318, 286)
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(72, 21)
        Me.cmbKODS.TabIndex = 17
        '
        'cmbName_KODS
        '
        Me.cmbName_KODS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbName_KODS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbName_KODS.Enabled = False
        Me.cmbName_KODS.Location = New System.Drawing.Point(396, 286)
        Me.cmbName_KODS.Name = "cmbName_KODS"
        Me.cmbName_KODS.Size = New System.Drawing.Size(294, 21)
        Me.cmbName_KODS.TabIndex = 18
        Me.cmbName_KODS.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(6, 358)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(218, 20)
        Me.Label38.TabIndex = 233
        Me.Label38.Text = "Примечание для ВБК"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_VBK
        '
        Me.tbPRIM_VBK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK.Location = New System.Drawing.Point(229, 358)
        Me.tbPRIM_VBK.MaxLength = 500
        Me.tbPRIM_VBK.Name = "tbPRIM_VBK"
        Me.tbPRIM_VBK.Size = New System.Drawing.Size(461, 20)
        Me.tbPRIM_VBK.TabIndex = 22
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Enabled = False
        Me.tbD_OZHID.Location = New System.Drawing.Point(546, 166)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(144, 20)
        Me.tbD_OZHID.TabIndex = 8
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Location = New System.Drawing.Point(6, 166)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(534, 20)
        Me.Label37.TabIndex = 229
        Me.Label37.Text = "Ожидаемый срок получения от нерезидента денежных средств"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_POST
        '
        Me.cmbPRIZ_POST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIZ_POST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_POST.Enabled = False
        Me.cmbPRIZ_POST.Location = New System.Drawing.Point(229, 142)
        Me.cmbPRIZ_POST.Name = "cmbPRIZ_POST"
        Me.cmbPRIZ_POST.Size = New System.Drawing.Size(461, 21)
        Me.cmbPRIZ_POST.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(6, 142)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(217, 21)
        Me.Label36.TabIndex = 228
        Me.Label36.Text = "Признак поставки"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Location = New System.Drawing.Point(6, 310)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(217, 20)
        Me.Label4.TabIndex = 225
        Me.Label4.Text = "Признак корректировки записи"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.Location = New System.Drawing.Point(229, 314)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 19
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(305, 238)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(385, 21)
        Me.cmbNameVALK.TabIndex = 14
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(229, 238)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(70, 21)
        Me.cmbVALK.TabIndex = 13
        '
        'tbSUMK
        '
        Me.tbSUMK.Location = New System.Drawing.Point(229, 262)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(134, 20)
        Me.tbSUMK.TabIndex = 15
        '
        'tbSUMP
        '
        Me.tbSUMP.Location = New System.Drawing.Point(229, 214)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(134, 20)
        Me.tbSUMP.TabIndex = 11
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(305, 190)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(385, 21)
        Me.cmbNameVALP.TabIndex = 10
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(229, 190)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(70, 21)
        Me.cmbVALP.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(6, 262)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(217, 20)
        Me.Label15.TabIndex = 223
        Me.Label15.Text = "Сумма в валюте контракта "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(6, 238)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(217, 21)
        Me.Label14.TabIndex = 222
        Me.Label14.Text = "Валюта контракта "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(6, 214)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(217, 20)
        Me.Label10.TabIndex = 221
        Me.Label10.Text = "Сумма в валюте документа"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(6, 190)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(217, 21)
        Me.Label9.TabIndex = 220
        Me.Label9.Text = "Валюта документа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Location = New System.Drawing.Point(229, 118)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(461, 21)
        Me.cmbDIRECTION.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(6, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(217, 21)
        Me.Label11.TabIndex = 213
        Me.Label11.Text = "Детализация кода вида документа"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODD
        '
        Me.cmbKODD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODD.Location = New System.Drawing.Point(229, 94)
        Me.cmbKODD.Name = "cmbKODD"
        Me.cmbKODD.Size = New System.Drawing.Size(161, 21)
        Me.cmbKODD.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(6, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(217, 21)
        Me.Label7.TabIndex = 211
        Me.Label7.Text = "Код вида документа"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_DOC
        '
        Me.tbD_DOC.Location = New System.Drawing.Point(229, 70)
        Me.tbD_DOC.MaxLength = 10
        Me.tbD_DOC.Name = "tbD_DOC"
        Me.tbD_DOC.Size = New System.Drawing.Size(161, 20)
        Me.tbD_DOC.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(6, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(217, 20)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "Дата документа"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_GTD
        '
        Me.tbN_GTD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_GTD.Location = New System.Drawing.Point(229, 46)
        Me.tbN_GTD.MaxLength = 100
        Me.tbN_GTD.Name = "tbN_GTD"
        Me.tbN_GTD.Size = New System.Drawing.Size(461, 20)
        Me.tbN_GTD.TabIndex = 3
        '
        'lbN_GTD
        '
        Me.lbN_GTD.BackColor = System.Drawing.Color.Silver
        Me.lbN_GTD.Location = New System.Drawing.Point(6, 46)
        Me.lbN_GTD.Name = "lbN_GTD"
        Me.lbN_GTD.Size = New System.Drawing.Size(217, 20)
        Me.lbN_GTD.TabIndex = 207
        Me.lbN_GTD.Text = "Номер таможенной декларации"
        Me.lbN_GTD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREGNB_KOR2
        '
        Me.tbREGNB_KOR2.Enabled = False
        Me.tbREGNB_KOR2.Location = New System.Drawing.Point(628, 430)
        Me.tbREGNB_KOR2.MaxLength = 4
        Me.tbREGNB_KOR2.Name = "tbREGNB_KOR2"
        Me.tbREGNB_KOR2.Size = New System.Drawing.Size(62, 20)
        Me.tbREGNB_KOR2.TabIndex = 27
        '
        'tbREGNB_KOR1
        '
        Me.tbREGNB_KOR1.Enabled = False
        Me.tbREGNB_KOR1.Location = New System.Drawing.Point(534, 430)
        Me.tbREGNB_KOR1.MaxLength = 4
        Me.tbREGNB_KOR1.Name = "tbREGNB_KOR1"
        Me.tbREGNB_KOR1.Size = New System.Drawing.Size(62, 20)
        Me.tbREGNB_KOR1.TabIndex = 26
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Location = New System.Drawing.Point(628, 406)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(62, 20)
        Me.tbREGNB2.TabIndex = 25
        '
        'tbREGNB1
        '
        Me.tbREGNB1.Location = New System.Drawing.Point(534, 406)
        Me.tbREGNB1.MaxLength = 4
        Me.tbREGNB1.Name = "tbREGNB1"
        Me.tbREGNB1.Size = New System.Drawing.Size(62, 20)
        Me.tbREGNB1.TabIndex = 24
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(605, 428)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 24)
        Me.Label3.TabIndex = 205
        Me.Label3.Text = "/"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(605, 404)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 202
        Me.Label16.Text = "/"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 430)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(522, 20)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "Регистрационный номер банка, корректировавшего данные сведения в ВБК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 16)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(263, 21)
        Me.Label43.TabIndex = 133
        Me.Label43.Text = "Нормативный правовой акт Банка России"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 406)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(522, 20)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSave.Location = New System.Drawing.Point(527, 584)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 27
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Сохранить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnExit.Location = New System.Drawing.Point(626, 584)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 28
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Закрыть"
        '
        'TabSPR_CONFIRM
        '
        Me.TabSPR_CONFIRM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabNotVisible)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabOSNOV)
        Me.TabSPR_CONFIRM.Controls.Add(Me.TabDopInfo)
        Me.TabSPR_CONFIRM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabSPR_CONFIRM.Location = New System.Drawing.Point(6, 7)
        Me.TabSPR_CONFIRM.Name = "TabSPR_CONFIRM"
        Me.TabSPR_CONFIRM.SelectedIndex = 0
        Me.TabSPR_CONFIRM.Size = New System.Drawing.Size(713, 571)
        Me.TabSPR_CONFIRM.TabIndex = 172
        Me.TabSPR_CONFIRM.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(705, 545)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.Label20)
        Me.TabOSNOV.Controls.Add(Me.Label13)
        Me.TabOSNOV.Controls.Add(Me.gbOplata_VBK)
        Me.TabOSNOV.Controls.Add(Me.tbNPP_VBK)
        Me.TabOSNOV.Controls.Add(Me.tbN_PS)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(705, 545)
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
        Me.TabDopInfo.Controls.Add(Me.Label24)
        Me.TabDopInfo.Controls.Add(Me.tbU_ISB_ID)
        Me.TabDopInfo.Controls.Add(Me.txtU_ISB_ID)
        Me.TabDopInfo.Controls.Add(Me.GroupBox1)
        Me.TabDopInfo.Controls.Add(Me.tbPR1_DU)
        Me.TabDopInfo.Controls.Add(Me.tbPR_DU)
        Me.TabDopInfo.Controls.Add(Me.Label69)
        Me.TabDopInfo.Controls.Add(Me.Label68)
        Me.TabDopInfo.Controls.Add(Me.chkPR_NEVOZVR)
        Me.TabDopInfo.Controls.Add(Me.chkPR_PROC_PLAT)
        Me.TabDopInfo.Controls.Add(Me.Label25)
        Me.TabDopInfo.Controls.Add(Me.Label23)
        Me.TabDopInfo.Controls.Add(Me.chkPR_134)
        Me.TabDopInfo.Controls.Add(Me.Label45)
        Me.TabDopInfo.Controls.Add(Me.chkPR_911)
        Me.TabDopInfo.Controls.Add(Me.Label48)
        Me.TabDopInfo.Controls.Add(Me.grpFTS_INF)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(705, 545)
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
        Me.gbTHIRD_PARTY.Location = New System.Drawing.Point(5, 447)
        Me.gbTHIRD_PARTY.Name = "gbTHIRD_PARTY"
        Me.gbTHIRD_PARTY.Size = New System.Drawing.Size(689, 91)
        Me.gbTHIRD_PARTY.TabIndex = 14
        Me.gbTHIRD_PARTY.TabStop = False
        Me.gbTHIRD_PARTY.Text = "Сведения об исполнения обязательств третьим лицом (в пользу третьего лица)"
        '
        'tbTHIRD_PARTY_KODS_NAME
        '
        Me.tbTHIRD_PARTY_KODS_NAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTHIRD_PARTY_KODS_NAME.Location = New System.Drawing.Point(363, 41)
        Me.tbTHIRD_PARTY_KODS_NAME.MaxLength = 0
        Me.tbTHIRD_PARTY_KODS_NAME.Name = "tbTHIRD_PARTY_KODS_NAME"
        Me.tbTHIRD_PARTY_KODS_NAME.ReadOnly = True
        Me.tbTHIRD_PARTY_KODS_NAME.Size = New System.Drawing.Size(318, 20)
        Me.tbTHIRD_PARTY_KODS_NAME.TabIndex = 13
        Me.tbTHIRD_PARTY_KODS_NAME.TabStop = False
        '
        'tbTHIRD_PARTY_KODS
        '
        Me.tbTHIRD_PARTY_KODS.Location = New System.Drawing.Point(263, 41)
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
        Me.btnFindThirdParty.Location = New System.Drawing.Point(627, 16)
        Me.btnFindThirdParty.Name = "btnFindThirdParty"
        Me.btnFindThirdParty.Size = New System.Drawing.Size(26, 23)
        Me.btnFindThirdParty.TabIndex = 10
        Me.btnFindThirdParty.TabStop = False
        '
        'txtTHIRD_PARTY
        '
        Me.txtTHIRD_PARTY.BackColor = System.Drawing.Color.Silver
        Me.txtTHIRD_PARTY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTHIRD_PARTY.Location = New System.Drawing.Point(8, 16)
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
        Me.txtTHIRD_PARTY_KODS.Location = New System.Drawing.Point(8, 41)
        Me.txtTHIRD_PARTY_KODS.Name = "txtTHIRD_PARTY_KODS"
        Me.txtTHIRD_PARTY_KODS.Size = New System.Drawing.Size(249, 20)
        Me.txtTHIRD_PARTY_KODS.TabIndex = 102
        Me.txtTHIRD_PARTY_KODS.Text = "Код страны"
        Me.txtTHIRD_PARTY_KODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTHIRD_PARTY_INN
        '
        Me.tbTHIRD_PARTY_INN.Location = New System.Drawing.Point(263, 65)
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
        Me.txtTHIRD_PARTY_INN.Location = New System.Drawing.Point(8, 65)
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
        Me.btnAddThirdParty.Location = New System.Drawing.Point(656, 16)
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
        Me.cmbTHIRD_PARTY.Location = New System.Drawing.Point(263, 16)
        Me.cmbTHIRD_PARTY.Name = "cmbTHIRD_PARTY"
        Me.cmbTHIRD_PARTY.Size = New System.Drawing.Size(359, 21)
        Me.cmbTHIRD_PARTY.TabIndex = 15
        Me.cmbTHIRD_PARTY.ValueMember = "THIRD_PARTY_ID"
        '
        'chkPR_FTS_LETTER
        '
        Me.chkPR_FTS_LETTER.Location = New System.Drawing.Point(324, 37)
        Me.chkPR_FTS_LETTER.Name = "chkPR_FTS_LETTER"
        Me.chkPR_FTS_LETTER.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_FTS_LETTER.TabIndex = 197
        Me.chkPR_FTS_LETTER.TabStop = False
        '
        'tbFTS_LETTER_NUMBER
        '
        Me.tbFTS_LETTER_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFTS_LETTER_NUMBER.Enabled = False
        Me.tbFTS_LETTER_NUMBER.Location = New System.Drawing.Point(391, 34)
        Me.tbFTS_LETTER_NUMBER.MaxLength = 40
        Me.tbFTS_LETTER_NUMBER.Name = "tbFTS_LETTER_NUMBER"
        Me.tbFTS_LETTER_NUMBER.Size = New System.Drawing.Size(149, 20)
        Me.tbFTS_LETTER_NUMBER.TabIndex = 3
        '
        'tbFTS_LETTER_DATE
        '
        Me.tbFTS_LETTER_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFTS_LETTER_DATE.Enabled = False
        Me.tbFTS_LETTER_DATE.Location = New System.Drawing.Point(600, 35)
        Me.tbFTS_LETTER_DATE.MaxLength = 10
        Me.tbFTS_LETTER_DATE.Name = "tbFTS_LETTER_DATE"
        Me.tbFTS_LETTER_DATE.Size = New System.Drawing.Size(97, 20)
        Me.tbFTS_LETTER_DATE.TabIndex = 4
        '
        'lbFTS_LETTER_DATE
        '
        Me.lbFTS_LETTER_DATE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFTS_LETTER_DATE.BackColor = System.Drawing.Color.Silver
        Me.lbFTS_LETTER_DATE.Enabled = False
        Me.lbFTS_LETTER_DATE.Location = New System.Drawing.Point(546, 34)
        Me.lbFTS_LETTER_DATE.Name = "lbFTS_LETTER_DATE"
        Me.lbFTS_LETTER_DATE.Size = New System.Drawing.Size(48, 20)
        Me.lbFTS_LETTER_DATE.TabIndex = 202
        Me.lbFTS_LETTER_DATE.Text = "от"
        Me.lbFTS_LETTER_DATE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbFTS_LETTER_NUMBER
        '
        Me.lbFTS_LETTER_NUMBER.BackColor = System.Drawing.Color.Silver
        Me.lbFTS_LETTER_NUMBER.Enabled = False
        Me.lbFTS_LETTER_NUMBER.Location = New System.Drawing.Point(347, 34)
        Me.lbFTS_LETTER_NUMBER.Name = "lbFTS_LETTER_NUMBER"
        Me.lbFTS_LETTER_NUMBER.Size = New System.Drawing.Size(38, 20)
        Me.lbFTS_LETTER_NUMBER.TabIndex = 201
        Me.lbFTS_LETTER_NUMBER.Text = "№"
        Me.lbFTS_LETTER_NUMBER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Location = New System.Drawing.Point(5, 35)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(312, 20)
        Me.Label24.TabIndex = 200
        Me.Label24.Text = "Ввод на основании письма из ФТС России"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(251, 423)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.ReadOnly = True
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(443, 20)
        Me.tbU_ISB_ID.TabIndex = 13
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(5, 423)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(240, 20)
        Me.txtU_ISB_ID.TabIndex = 85
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор ПД"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbPR_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM2_N_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM2_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM1_N_265FZ)
        Me.GroupBox1.Controls.Add(Me.tbSUM1_265FZ)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 247)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(689, 171)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 " &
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
        Me.tbPR_265FZ.Size = New System.Drawing.Size(440, 35)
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
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(7, 143)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(438, 20)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = "Стоимость невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(7, 93)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(438, 20)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Стоимость невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(229, 20)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Признак группы кодов ТН ВЭД"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPR1_DU
        '
        Me.tbPR1_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR1_DU.Location = New System.Drawing.Point(385, 129)
        Me.tbPR1_DU.Name = "tbPR1_DU"
        Me.tbPR1_DU.ReadOnly = True
        Me.tbPR1_DU.Size = New System.Drawing.Size(309, 20)
        Me.tbPR1_DU.TabIndex = 8
        '
        'tbPR_DU
        '
        Me.tbPR_DU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPR_DU.Location = New System.Drawing.Point(385, 106)
        Me.tbPR_DU.Name = "tbPR_DU"
        Me.tbPR_DU.ReadOnly = True
        Me.tbPR_DU.Size = New System.Drawing.Size(309, 20)
        Me.tbPR_DU.TabIndex = 7
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(5, 129)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(374, 36)
        Me.Label69.TabIndex = 192
        Me.Label69.Text = "Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рын" &
    "очной стоимости"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(5, 106)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(374, 20)
        Me.Label68.TabIndex = 191
        Me.Label68.Text = "Признак особенностей учёта информации по ДТ"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_NEVOZVR
        '
        Me.chkPR_NEVOZVR.Enabled = False
        Me.chkPR_NEVOZVR.Location = New System.Drawing.Point(464, 85)
        Me.chkPR_NEVOZVR.Name = "chkPR_NEVOZVR"
        Me.chkPR_NEVOZVR.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_NEVOZVR.TabIndex = 6
        '
        'chkPR_PROC_PLAT
        '
        Me.chkPR_PROC_PLAT.Enabled = False
        Me.chkPR_PROC_PLAT.Location = New System.Drawing.Point(464, 62)
        Me.chkPR_PROC_PLAT.Name = "chkPR_PROC_PLAT"
        Me.chkPR_PROC_PLAT.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_PROC_PLAT.TabIndex = 5
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(5, 82)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(453, 20)
        Me.Label25.TabIndex = 184
        Me.Label25.Text = "Признак невозврата (признак «Ф»)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(5, 59)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(453, 20)
        Me.Label23.TabIndex = 183
        Me.Label23.Text = "Исполнение обязательств в счёт процентных платежей (признак «П»)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_134
        '
        Me.chkPR_134.Location = New System.Drawing.Point(664, 14)
        Me.chkPR_134.Name = "chkPR_134"
        Me.chkPR_134.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_134.TabIndex = 2
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(346, 11)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(312, 20)
        Me.Label45.TabIndex = 172
        Me.Label45.Text = "Оформление на основании 138-И пункта 13.4"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPR_911
        '
        Me.chkPR_911.Location = New System.Drawing.Point(324, 14)
        Me.chkPR_911.Name = "chkPR_911"
        Me.chkPR_911.Size = New System.Drawing.Size(16, 16)
        Me.chkPR_911.TabIndex = 1
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(5, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(312, 20)
        Me.Label48.TabIndex = 171
        Me.Label48.Text = "Оформление на основании 138-И пункта 9.1.1"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpFTS_INF
        '
        Me.grpFTS_INF.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFTS_INF.Controls.Add(Me.btnShowGTD)
        Me.grpFTS_INF.Controls.Add(Me.btnPrimShow)
        Me.grpFTS_INF.Controls.Add(Me.tbPRIM_VBK_GR12)
        Me.grpFTS_INF.Controls.Add(Me.Label46)
        Me.grpFTS_INF.Controls.Add(Me.tbLAST_D_LOAD_GTD)
        Me.grpFTS_INF.Controls.Add(Me.Label49)
        Me.grpFTS_INF.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grpFTS_INF.Location = New System.Drawing.Point(5, 169)
        Me.grpFTS_INF.Name = "grpFTS_INF"
        Me.grpFTS_INF.Size = New System.Drawing.Size(689, 73)
        Me.grpFTS_INF.TabIndex = 9
        Me.grpFTS_INF.TabStop = False
        Me.grpFTS_INF.Text = "Информация о загрузке ДТ из ФТС России"
        '
        'btnShowGTD
        '
        Me.btnShowGTD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowGTD.Enabled = False
        Me.btnShowGTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnShowGTD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnShowGTD.Location = New System.Drawing.Point(569, 16)
        Me.btnShowGTD.Name = "btnShowGTD"
        Me.btnShowGTD.Size = New System.Drawing.Size(111, 23)
        Me.btnShowGTD.TabIndex = 10
        Me.btnShowGTD.Text = "Детализация ДТ"
        Me.btnShowGTD.UseVisualStyleBackColor = True
        '
        'btnPrimShow
        '
        Me.btnPrimShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrimShow.Enabled = False
        Me.btnPrimShow.Image = My.Resources.Resources.img_Zoom_16x16
        Me.btnPrimShow.Location = New System.Drawing.Point(656, 44)
        Me.btnPrimShow.Name = "btnPrimShow"
        Me.btnPrimShow.Size = New System.Drawing.Size(24, 22)
        Me.btnPrimShow.TabIndex = 9
        Me.btnPrimShow.TabStop = False
        '
        'tbPRIM_VBK_GR12
        '
        Me.tbPRIM_VBK_GR12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_VBK_GR12.Location = New System.Drawing.Point(424, 45)
        Me.tbPRIM_VBK_GR12.MaxLength = 0
        Me.tbPRIM_VBK_GR12.Name = "tbPRIM_VBK_GR12"
        Me.tbPRIM_VBK_GR12.ReadOnly = True
        Me.tbPRIM_VBK_GR12.Size = New System.Drawing.Size(226, 20)
        Me.tbPRIM_VBK_GR12.TabIndex = 11
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 45)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(410, 20)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Дополнительная информация по ДТ (графа 12 в разделе III ВБК)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbLAST_D_LOAD_GTD
        '
        Me.tbLAST_D_LOAD_GTD.Location = New System.Drawing.Point(180, 19)
        Me.tbLAST_D_LOAD_GTD.MaxLength = 10
        Me.tbLAST_D_LOAD_GTD.Name = "tbLAST_D_LOAD_GTD"
        Me.tbLAST_D_LOAD_GTD.ReadOnly = True
        Me.tbLAST_D_LOAD_GTD.Size = New System.Drawing.Size(107, 20)
        Me.tbLAST_D_LOAD_GTD.TabIndex = 10
        Me.tbLAST_D_LOAD_GTD.TabStop = False
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(8, 19)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(167, 20)
        Me.Label49.TabIndex = 10
        Me.Label49.Text = "Дата последней загрузки"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSPR_CONFIRM_VBKD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 611)
        Me.Controls.Add(Me.TabSPR_CONFIRM)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Icon = My.Resources.Resources.ico_PD
        Me.MinimumSize = New System.Drawing.Size(721, 650)
        Me.Name = "FrmSPR_CONFIRM_VBKD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Редактирование ПД из переводной ВБК"
        Me.gbOplata_VBK.ResumeLayout(False)
        Me.gbOplata_VBK.PerformLayout()
        CType(Me.btnPR_NOT_SALDO_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPR_NOT_CALC_Info, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPRIM_VBK_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_CONFIRM.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.TabOSNOV.PerformLayout()
        Me.TabDopInfo.ResumeLayout(False)
        Me.TabDopInfo.PerformLayout()
        Me.gbTHIRD_PARTY.ResumeLayout(False)
        Me.gbTHIRD_PARTY.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpFTS_INF.ResumeLayout(False)
        Me.grpFTS_INF.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
