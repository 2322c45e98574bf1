Partial Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbD_PRED = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tbD_AVANS = New System.Windows.Forms.TextBox
        Me.tbD_IZM_FOR_KOR = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbD_UVED = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbN_UVED = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkPRIZ_BCARD = New System.Windows.Forms.CheckBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.BtnClrPS = New System.Windows.Forms.Button
        Me.btnFindPS = New System.Windows.Forms.Button
        Me.tbKODOP = New System.Windows.Forms.TextBox
        Me.BtnClrSchet = New System.Windows.Forms.Button
        Me.tbD_OZHID = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.tbD_DOG = New System.Windows.Forms.TextBox
        Me.tbN_DOG = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.tbD_SPR_DR_BANK = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbKODS_IN_BANK = New System.Windows.Forms.ComboBox
        Me.cmbNameCountry_IN_BANK = New System.Windows.Forms.ComboBox
        Me.btnFindSchet = New System.Windows.Forms.Button
        Me.btnAddSCHET = New System.Windows.Forms.Button
        Me.tbKodValwSchet = New System.Windows.Forms.TextBox
        Me.cmbNumSchet = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnSelectKODOP = New System.Windows.Forms.Button
        Me.btnTuningKODOP = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbPrim = New System.Windows.Forms.TextBox
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox
        Me.cmbVALK = New System.Windows.Forms.ComboBox
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.cmbPS = New System.Windows.Forms.ComboBox
        Me.tbSUMP = New System.Windows.Forms.TextBox
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox
        Me.cmbVALP = New System.Windows.Forms.ComboBox
        Me.cmbKODOP = New System.Windows.Forms.ComboBox
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox
        Me.tbD_SPR = New System.Windows.Forms.TextBox
        Me.tbNPP = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.chkKOR = New System.Windows.Forms.CheckBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.tbN_KOR = New System.Windows.Forms.TextBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.cmbExit = New System.Windows.Forms.Button
        Me.tbNumberSpravki = New System.Windows.Forms.TextBox
        Me.cmbNumberSpravki = New System.Windows.Forms.ComboBox
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbD_PRED_BANK = New System.Windows.Forms.TextBox
        Me.tbSPR_ID_SELNEZO = New System.Windows.Forms.TextBox
        Me.tbNPP_SELNEZO = New System.Windows.Forms.TextBox
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.tbD_ACCEPT = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TabSPR_VAL_OPR = New System.Windows.Forms.TabControl
        Me.TabNotVisible = New System.Windows.Forms.TabPage
        Me.TabOSNOV = New System.Windows.Forms.TabPage
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TabDopInfo = New System.Windows.Forms.TabPage
        Me.gbLoad = New System.Windows.Forms.GroupBox
        Me.tbSPR_GUID = New System.Windows.Forms.TextBox
        Me.txtSPR_GUID = New System.Windows.Forms.Label
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox
        Me.txtU_ISB_ID = New System.Windows.Forms.Label
        Me.tbD_LOAD = New System.Windows.Forms.TextBox
        Me.txtD_LOAD = New System.Windows.Forms.Label
        Me.txtD_AUTHORISE = New System.Windows.Forms.Label
        Me.tbD_AUTHORISE = New System.Windows.Forms.TextBox
        Me.gbSELNEZO = New System.Windows.Forms.GroupBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TabUpolnom = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.TextBox
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.tbDOLUpolnomB = New System.Windows.Forms.TextBox
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabSPR_VAL_OPR.SuspendLayout()
        Me.TabOSNOV.SuspendLayout()
        Me.TabDopInfo.SuspendLayout()
        Me.gbLoad.SuspendLayout()
        Me.gbSELNEZO.SuspendLayout()
        Me.TabUpolnom.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(110, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 24)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Справка о валютных операциях №"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Location = New System.Drawing.Point(211, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 24)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "от"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Location = New System.Drawing.Point(255, 29)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PRED.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbD_AVANS)
        Me.GroupBox1.Controls.Add(Me.tbD_IZM_FOR_KOR)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.GroupBox11)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.chkPRIZ_BCARD)
        Me.GroupBox1.Controls.Add(Me.Label78)
        Me.GroupBox1.Controls.Add(Me.BtnClrPS)
        Me.GroupBox1.Controls.Add(Me.btnFindPS)
        Me.GroupBox1.Controls.Add(Me.tbKODOP)
        Me.GroupBox1.Controls.Add(Me.BtnClrSchet)
        Me.GroupBox1.Controls.Add(Me.tbD_OZHID)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.tbD_DOG)
        Me.GroupBox1.Controls.Add(Me.tbN_DOG)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.tbD_SPR_DR_BANK)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.cmbKODS_IN_BANK)
        Me.GroupBox1.Controls.Add(Me.cmbNameCountry_IN_BANK)
        Me.GroupBox1.Controls.Add(Me.btnFindSchet)
        Me.GroupBox1.Controls.Add(Me.btnAddSCHET)
        Me.GroupBox1.Controls.Add(Me.tbKodValwSchet)
        Me.GroupBox1.Controls.Add(Me.cmbNumSchet)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnSelectKODOP)
        Me.GroupBox1.Controls.Add(Me.btnTuningKODOP)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.tbPrim)
        Me.GroupBox1.Controls.Add(Me.cmbNameVALK)
        Me.GroupBox1.Controls.Add(Me.cmbVALK)
        Me.GroupBox1.Controls.Add(Me.tbSUMK)
        Me.GroupBox1.Controls.Add(Me.cmbPS)
        Me.GroupBox1.Controls.Add(Me.tbSUMP)
        Me.GroupBox1.Controls.Add(Me.cmbNameVALP)
        Me.GroupBox1.Controls.Add(Me.cmbVALP)
        Me.GroupBox1.Controls.Add(Me.cmbKODOP)
        Me.GroupBox1.Controls.Add(Me.cmbDIRECTION)
        Me.GroupBox1.Controls.Add(Me.tbD_SPR)
        Me.GroupBox1.Controls.Add(Me.tbNPP)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(715, 482)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'tbD_AVANS
        '
        Me.tbD_AVANS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_AVANS.Location = New System.Drawing.Point(577, 379)
        Me.tbD_AVANS.MaxLength = 10
        Me.tbD_AVANS.Name = "tbD_AVANS"
        Me.tbD_AVANS.Size = New System.Drawing.Size(123, 20)
        Me.tbD_AVANS.TabIndex = 34
        '
        'tbD_IZM_FOR_KOR
        '
        Me.tbD_IZM_FOR_KOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_IZM_FOR_KOR.Location = New System.Drawing.Point(577, 155)
        Me.tbD_IZM_FOR_KOR.MaxLength = 10
        Me.tbD_IZM_FOR_KOR.Name = "tbD_IZM_FOR_KOR"
        Me.tbD_IZM_FOR_KOR.Size = New System.Drawing.Size(123, 20)
        Me.tbD_IZM_FOR_KOR.TabIndex = 18
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 155)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(563, 20)
        Me.Label25.TabIndex = 139
        Me.Label25.Text = "Дата документа - основания корректировки ВО"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Controls.Add(Me.tbD_UVED)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Controls.Add(Me.tbN_UVED)
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(6, 81)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(696, 44)
        Me.GroupBox11.TabIndex = 14
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Информация о расчётном или ином документе"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(112, 20)
        Me.Label23.TabIndex = 135
        Me.Label23.Text = "Дата документа"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_UVED
        '
        Me.tbD_UVED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD_UVED.Location = New System.Drawing.Point(124, 16)
        Me.tbD_UVED.MaxLength = 10
        Me.tbD_UVED.Name = "tbD_UVED"
        Me.tbD_UVED.Size = New System.Drawing.Size(81, 20)
        Me.tbD_UVED.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(211, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 20)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Номер документа"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_UVED
        '
        Me.tbN_UVED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_UVED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbN_UVED.Location = New System.Drawing.Point(332, 16)
        Me.tbN_UVED.MaxLength = 50
        Me.tbN_UVED.Name = "tbN_UVED"
        Me.tbN_UVED.Size = New System.Drawing.Size(358, 20)
        Me.tbN_UVED.TabIndex = 15
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Location = New System.Drawing.Point(8, 379)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(563, 20)
        Me.Label11.TabIndex = 151
        Me.Label11.Text = "Срок возврата аванса"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPRIZ_BCARD
        '
        Me.chkPRIZ_BCARD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPRIZ_BCARD.BackColor = System.Drawing.Color.Transparent
        Me.chkPRIZ_BCARD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_BCARD.Location = New System.Drawing.Point(679, 455)
        Me.chkPRIZ_BCARD.Name = "chkPRIZ_BCARD"
        Me.chkPRIZ_BCARD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPRIZ_BCARD.Size = New System.Drawing.Size(22, 20)
        Me.chkPRIZ_BCARD.TabIndex = 37
        Me.chkPRIZ_BCARD.UseVisualStyleBackColor = False
        '
        'Label78
        '
        Me.Label78.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label78.BackColor = System.Drawing.Color.Silver
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(8, 454)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(668, 20)
        Me.Label78.TabIndex = 150
        Me.Label78.Text = "Признак использования банковской карты при списании денежных средств"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClrPS
        '
        Me.BtnClrPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrPS.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrPS.Location = New System.Drawing.Point(675, 278)
        Me.BtnClrPS.Name = "BtnClrPS"
        Me.BtnClrPS.Size = New System.Drawing.Size(26, 23)
        Me.BtnClrPS.TabIndex = 28
        Me.BtnClrPS.TabStop = False
        Me.BtnClrPS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(647, 278)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 27
        Me.btnFindPS.TabStop = False
        '
        'tbKODOP
        '
        Me.tbKODOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKODOP.Location = New System.Drawing.Point(311, 204)
        Me.tbKODOP.MaxLength = 0
        Me.tbKODOP.Name = "tbKODOP"
        Me.tbKODOP.ReadOnly = True
        Me.tbKODOP.Size = New System.Drawing.Size(332, 20)
        Me.tbKODOP.TabIndex = 20
        Me.tbKODOP.TabStop = False
        '
        'BtnClrSchet
        '
        Me.BtnClrSchet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrSchet.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrSchet.Location = New System.Drawing.Point(677, 9)
        Me.BtnClrSchet.Name = "BtnClrSchet"
        Me.BtnClrSchet.Size = New System.Drawing.Size(26, 23)
        Me.BtnClrSchet.TabIndex = 10
        Me.BtnClrSchet.TabStop = False
        Me.BtnClrSchet.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_OZHID.Location = New System.Drawing.Point(577, 404)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(123, 20)
        Me.tbD_OZHID.TabIndex = 35
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.Location = New System.Drawing.Point(8, 404)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(563, 20)
        Me.Label27.TabIndex = 144
        Me.Label27.Text = "Ожидаемый срок исполнения нерезидентом обязательств по контракту"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_DOG
        '
        Me.tbD_DOG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOG.Location = New System.Drawing.Point(619, 304)
        Me.tbD_DOG.MaxLength = 10
        Me.tbD_DOG.Name = "tbD_DOG"
        Me.tbD_DOG.Size = New System.Drawing.Size(81, 20)
        Me.tbD_DOG.TabIndex = 30
        '
        'tbN_DOG
        '
        Me.tbN_DOG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOG.Location = New System.Drawing.Point(245, 304)
        Me.tbN_DOG.MaxLength = 100
        Me.tbN_DOG.Name = "tbN_DOG"
        Me.tbN_DOG.Size = New System.Drawing.Size(368, 20)
        Me.tbN_DOG.TabIndex = 29
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Location = New System.Drawing.Point(8, 304)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(228, 20)
        Me.Label26.TabIndex = 141
        Me.Label26.Text = "Номер и дата контракта (договора)"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SPR_DR_BANK
        '
        Me.tbD_SPR_DR_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_SPR_DR_BANK.Location = New System.Drawing.Point(577, 130)
        Me.tbD_SPR_DR_BANK.MaxLength = 10
        Me.tbD_SPR_DR_BANK.Name = "tbD_SPR_DR_BANK"
        Me.tbD_SPR_DR_BANK.Size = New System.Drawing.Size(123, 20)
        Me.tbD_SPR_DR_BANK.TabIndex = 17
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Location = New System.Drawing.Point(217, 130)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(354, 20)
        Me.Label24.TabIndex = 137
        Me.Label24.Text = "Дата принятия СВО другим банком"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(8, 35)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(203, 20)
        Me.Label22.TabIndex = 134
        Me.Label22.Text = "Код страны банка - нерезидента"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS_IN_BANK
        '
        Me.cmbKODS_IN_BANK.Location = New System.Drawing.Point(217, 35)
        Me.cmbKODS_IN_BANK.Name = "cmbKODS_IN_BANK"
        Me.cmbKODS_IN_BANK.Size = New System.Drawing.Size(60, 21)
        Me.cmbKODS_IN_BANK.TabIndex = 11
        '
        'cmbNameCountry_IN_BANK
        '
        Me.cmbNameCountry_IN_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameCountry_IN_BANK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameCountry_IN_BANK.Location = New System.Drawing.Point(283, 35)
        Me.cmbNameCountry_IN_BANK.Name = "cmbNameCountry_IN_BANK"
        Me.cmbNameCountry_IN_BANK.Size = New System.Drawing.Size(419, 21)
        Me.cmbNameCountry_IN_BANK.TabIndex = 12
        Me.cmbNameCountry_IN_BANK.TabStop = False
        '
        'btnFindSchet
        '
        Me.btnFindSchet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindSchet.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindSchet.Location = New System.Drawing.Point(621, 9)
        Me.btnFindSchet.Name = "btnFindSchet"
        Me.btnFindSchet.Size = New System.Drawing.Size(26, 23)
        Me.btnFindSchet.TabIndex = 9
        Me.btnFindSchet.TabStop = False
        '
        'btnAddSCHET
        '
        Me.btnAddSCHET.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSCHET.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddSCHET.Location = New System.Drawing.Point(649, 9)
        Me.btnAddSCHET.Name = "btnAddSCHET"
        Me.btnAddSCHET.Size = New System.Drawing.Size(26, 23)
        Me.btnAddSCHET.TabIndex = 8
        Me.btnAddSCHET.TabStop = False
        '
        'tbKodValwSchet
        '
        Me.tbKodValwSchet.Enabled = False
        Me.tbKodValwSchet.Location = New System.Drawing.Point(217, 10)
        Me.tbKodValwSchet.MaxLength = 0
        Me.tbKodValwSchet.Name = "tbKodValwSchet"
        Me.tbKodValwSchet.Size = New System.Drawing.Size(60, 20)
        Me.tbKodValwSchet.TabIndex = 6
        '
        'cmbNumSchet
        '
        Me.cmbNumSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNumSchet.DisplayMember = "N_SCHET"
        Me.cmbNumSchet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSchet.Location = New System.Drawing.Point(283, 10)
        Me.cmbNumSchet.MaxLength = 50
        Me.cmbNumSchet.Name = "cmbNumSchet"
        Me.cmbNumSchet.Size = New System.Drawing.Size(334, 21)
        Me.cmbNumSchet.TabIndex = 7
        Me.cmbNumSchet.ValueMember = "SCHET_ID"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(8, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(203, 20)
        Me.Label5.TabIndex = 128
        Me.Label5.Text = "Номер счёта"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSelectKODOP
        '
        Me.btnSelectKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectKODOP.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectKODOP.Location = New System.Drawing.Point(647, 203)
        Me.btnSelectKODOP.Name = "btnSelectKODOP"
        Me.btnSelectKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnSelectKODOP.TabIndex = 21
        Me.btnSelectKODOP.TabStop = False
        '
        'btnTuningKODOP
        '
        Me.btnTuningKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTuningKODOP.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTuningKODOP.Location = New System.Drawing.Point(675, 203)
        Me.btnTuningKODOP.Name = "btnTuningKODOP"
        Me.btnTuningKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnTuningKODOP.TabIndex = 22
        Me.btnTuningKODOP.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Location = New System.Drawing.Point(8, 429)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(116, 20)
        Me.Label16.TabIndex = 78
        Me.Label16.Text = "Примечание"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPrim
        '
        Me.tbPrim.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPrim.Location = New System.Drawing.Point(130, 429)
        Me.tbPrim.MaxLength = 500
        Me.tbPrim.Name = "tbPrim"
        Me.tbPrim.Size = New System.Drawing.Size(570, 20)
        Me.tbPrim.TabIndex = 36
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(438, 329)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(262, 21)
        Me.cmbNameVALK.TabIndex = 32
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(372, 329)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(60, 21)
        Me.cmbVALK.TabIndex = 31
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(372, 354)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(328, 20)
        Me.tbSUMK.TabIndex = 33
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(245, 279)
        Me.cmbPS.MaxLength = 22
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(398, 21)
        Me.cmbPS.TabIndex = 26
        '
        'tbSUMP
        '
        Me.tbSUMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMP.Location = New System.Drawing.Point(245, 254)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(121, 20)
        Me.tbSUMP.TabIndex = 25
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(311, 229)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(389, 21)
        Me.cmbNameVALP.TabIndex = 24
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(245, 229)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(60, 21)
        Me.cmbVALP.TabIndex = 23
        '
        'cmbKODOP
        '
        Me.cmbKODOP.Location = New System.Drawing.Point(245, 204)
        Me.cmbKODOP.MaxLength = 5
        Me.cmbKODOP.Name = "cmbKODOP"
        Me.cmbKODOP.Size = New System.Drawing.Size(60, 21)
        Me.cmbKODOP.TabIndex = 20
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbDIRECTION.Location = New System.Drawing.Point(245, 179)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(455, 21)
        Me.cmbDIRECTION.TabIndex = 19
        '
        'tbD_SPR
        '
        Me.tbD_SPR.Location = New System.Drawing.Point(130, 130)
        Me.tbD_SPR.MaxLength = 10
        Me.tbD_SPR.Name = "tbD_SPR"
        Me.tbD_SPR.Size = New System.Drawing.Size(81, 20)
        Me.tbD_SPR.TabIndex = 16
        '
        'tbNPP
        '
        Me.tbNPP.Location = New System.Drawing.Point(217, 60)
        Me.tbNPP.MaxLength = 20
        Me.tbNPP.Name = "tbNPP"
        Me.tbNPP.Size = New System.Drawing.Size(60, 20)
        Me.tbNPP.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(8, 354)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(358, 20)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Сумма в валюте цены контракта (кредитного договора)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Location = New System.Drawing.Point(8, 329)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(358, 20)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "Валюта цены контракта (кредитного договора)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(8, 279)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(228, 20)
        Me.Label13.TabIndex = 73
        Me.Label13.Text = "Номер Паспорта сделки"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(8, 254)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(228, 20)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Сумма операции"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 229)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(228, 20)
        Me.Label9.TabIndex = 69
        Me.Label9.Text = "Валюта операции"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Location = New System.Drawing.Point(8, 204)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(228, 20)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Код вида валютной операции"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Location = New System.Drawing.Point(8, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(228, 20)
        Me.Label7.TabIndex = 67
        Me.Label7.Text = "Признак платежа"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(8, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 20)
        Me.Label6.TabIndex = 66
        Me.Label6.Text = "Дата операции"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Location = New System.Drawing.Point(8, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(203, 20)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Номер п/п"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.chkKOR)
        Me.GroupBox2.Controls.Add(Me.Label80)
        Me.GroupBox2.Controls.Add(Me.tbN_KOR)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(396, 29)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(283, 70)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Информация о корректировке"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(10, 17)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(167, 20)
        Me.Label42.TabIndex = 138
        Me.Label42.Text = "Признак корректировки"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.Location = New System.Drawing.Point(187, 21)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 4
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(9, 42)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(168, 20)
        Me.Label80.TabIndex = 137
        Me.Label80.Text = "Порядковый номер"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Location = New System.Drawing.Point(187, 42)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(85, 20)
        Me.tbN_KOR.TabIndex = 5
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmdAdd.Location = New System.Drawing.Point(554, 649)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(95, 23)
        Me.cmdAdd.TabIndex = 50
        Me.cmdAdd.Text = "Добавить"
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(655, 649)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(93, 23)
        Me.cmbExit.TabIndex = 53
        Me.cmbExit.Text = "Закрыть"
        '
        'tbNumberSpravki
        '
        Me.tbNumberSpravki.Location = New System.Drawing.Point(426, 5)
        Me.tbNumberSpravki.Name = "tbNumberSpravki"
        Me.tbNumberSpravki.Size = New System.Drawing.Size(104, 20)
        Me.tbNumberSpravki.TabIndex = 0
        '
        'cmbNumberSpravki
        '
        Me.cmbNumberSpravki.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumberSpravki.Location = New System.Drawing.Point(426, 4)
        Me.cmbNumberSpravki.Name = "cmbNumberSpravki"
        Me.cmbNumberSpravki.Size = New System.Drawing.Size(104, 21)
        Me.cmbNumberSpravki.TabIndex = 0
        Me.cmbNumberSpravki.Visible = False
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(20, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(229, 20)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Дата представления справки в Банк"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED_BANK
        '
        Me.tbD_PRED_BANK.Location = New System.Drawing.Point(255, 54)
        Me.tbD_PRED_BANK.MaxLength = 10
        Me.tbD_PRED_BANK.Name = "tbD_PRED_BANK"
        Me.tbD_PRED_BANK.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PRED_BANK.TabIndex = 2
        '
        'tbSPR_ID_SELNEZO
        '
        Me.tbSPR_ID_SELNEZO.Enabled = False
        Me.tbSPR_ID_SELNEZO.Location = New System.Drawing.Point(118, 17)
        Me.tbSPR_ID_SELNEZO.Name = "tbSPR_ID_SELNEZO"
        Me.tbSPR_ID_SELNEZO.Size = New System.Drawing.Size(81, 20)
        Me.tbSPR_ID_SELNEZO.TabIndex = 42
        '
        'tbNPP_SELNEZO
        '
        Me.tbNPP_SELNEZO.Enabled = False
        Me.tbNPP_SELNEZO.Location = New System.Drawing.Point(300, 17)
        Me.tbNPP_SELNEZO.Name = "tbNPP_SELNEZO"
        Me.tbNPP_SELNEZO.Size = New System.Drawing.Size(90, 20)
        Me.tbNPP_SELNEZO.TabIndex = 44
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(8, 649)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(192, 23)
        Me.BtnAutor.TabIndex = 52
        Me.BtnAutor.Text = "Авторизовать"
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(255, 77)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(104, 20)
        Me.tbD_ACCEPT.TabIndex = 3
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(38, 77)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(211, 20)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "Дата принятия справки Банком"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabSPR_VAL_OPR
        '
        Me.TabSPR_VAL_OPR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabSPR_VAL_OPR.Controls.Add(Me.TabNotVisible)
        Me.TabSPR_VAL_OPR.Controls.Add(Me.TabOSNOV)
        Me.TabSPR_VAL_OPR.Controls.Add(Me.TabDopInfo)
        Me.TabSPR_VAL_OPR.Controls.Add(Me.TabUpolnom)
        Me.TabSPR_VAL_OPR.Location = New System.Drawing.Point(8, 105)
        Me.TabSPR_VAL_OPR.Name = "TabSPR_VAL_OPR"
        Me.TabSPR_VAL_OPR.SelectedIndex = 0
        Me.TabSPR_VAL_OPR.Size = New System.Drawing.Size(740, 533)
        Me.TabSPR_VAL_OPR.TabIndex = 54
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 22)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(732, 507)
        Me.TabNotVisible.TabIndex = 2
        Me.TabNotVisible.Text = "TabNotVisible"
        '
        'TabOSNOV
        '
        Me.TabOSNOV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOSNOV.Controls.Add(Me.TextBox7)
        Me.TabOSNOV.Controls.Add(Me.GroupBox1)
        Me.TabOSNOV.Location = New System.Drawing.Point(4, 22)
        Me.TabOSNOV.Name = "TabOSNOV"
        Me.TabOSNOV.Size = New System.Drawing.Size(732, 507)
        Me.TabOSNOV.TabIndex = 0
        Me.TabOSNOV.Text = "1.Основная информация"
        Me.TabOSNOV.ToolTipText = "Основная информация"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.Enabled = False
        Me.TextBox7.Location = New System.Drawing.Point(8, 482)
        Me.TextBox7.MaxLength = 10
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(209, 20)
        Me.TextBox7.TabIndex = 47
        Me.TextBox7.Visible = False
        '
        'TabDopInfo
        '
        Me.TabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInfo.Controls.Add(Me.gbLoad)
        Me.TabDopInfo.Controls.Add(Me.gbSELNEZO)
        Me.TabDopInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabDopInfo.Name = "TabDopInfo"
        Me.TabDopInfo.Size = New System.Drawing.Size(732, 507)
        Me.TabDopInfo.TabIndex = 1
        Me.TabDopInfo.Text = "2. Дополнительная информация"
        Me.TabDopInfo.ToolTipText = "Дополнительная информация"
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
        Me.gbLoad.Location = New System.Drawing.Point(8, 8)
        Me.gbLoad.Name = "gbLoad"
        Me.gbLoad.Size = New System.Drawing.Size(714, 100)
        Me.gbLoad.TabIndex = 10
        Me.gbLoad.TabStop = False
        Me.gbLoad.Text = "Информация о загрузке документа из другой информационной системы"
        '
        'tbSPR_GUID
        '
        Me.tbSPR_GUID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSPR_GUID.Location = New System.Drawing.Point(286, 46)
        Me.tbSPR_GUID.MaxLength = 40
        Me.tbSPR_GUID.Name = "tbSPR_GUID"
        Me.tbSPR_GUID.Size = New System.Drawing.Size(421, 20)
        Me.tbSPR_GUID.TabIndex = 20
        '
        'txtSPR_GUID
        '
        Me.txtSPR_GUID.BackColor = System.Drawing.Color.Silver
        Me.txtSPR_GUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSPR_GUID.Location = New System.Drawing.Point(8, 46)
        Me.txtSPR_GUID.Name = "txtSPR_GUID"
        Me.txtSPR_GUID.Size = New System.Drawing.Size(272, 20)
        Me.txtSPR_GUID.TabIndex = 94
        Me.txtSPR_GUID.Text = "Уникальный идентификатор справки"
        Me.txtSPR_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(286, 72)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(421, 20)
        Me.tbU_ISB_ID.TabIndex = 21
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(8, 72)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(272, 20)
        Me.txtU_ISB_ID.TabIndex = 88
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор ВО"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Location = New System.Drawing.Point(166, 20)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(160, 20)
        Me.tbD_LOAD.TabIndex = 18
        Me.tbD_LOAD.TabStop = False
        '
        'txtD_LOAD
        '
        Me.txtD_LOAD.BackColor = System.Drawing.Color.Silver
        Me.txtD_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_LOAD.Location = New System.Drawing.Point(8, 20)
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
        Me.txtD_AUTHORISE.Location = New System.Drawing.Point(366, 20)
        Me.txtD_AUTHORISE.Name = "txtD_AUTHORISE"
        Me.txtD_AUTHORISE.Size = New System.Drawing.Size(175, 20)
        Me.txtD_AUTHORISE.TabIndex = 20
        Me.txtD_AUTHORISE.Text = "Дата и время авторизации"
        Me.txtD_AUTHORISE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(547, 20)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(160, 20)
        Me.tbD_AUTHORISE.TabIndex = 19
        Me.tbD_AUTHORISE.TabStop = False
        '
        'gbSELNEZO
        '
        Me.gbSELNEZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSELNEZO.Controls.Add(Me.Label52)
        Me.gbSELNEZO.Controls.Add(Me.Label53)
        Me.gbSELNEZO.Controls.Add(Me.tbSPR_ID_SELNEZO)
        Me.gbSELNEZO.Controls.Add(Me.tbNPP_SELNEZO)
        Me.gbSELNEZO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbSELNEZO.Location = New System.Drawing.Point(8, 112)
        Me.gbSELNEZO.Name = "gbSELNEZO"
        Me.gbSELNEZO.Size = New System.Drawing.Size(714, 45)
        Me.gbSELNEZO.TabIndex = 50
        Me.gbSELNEZO.TabStop = False
        Me.gbSELNEZO.Text = "Информация о документе в ВК УВЭД"
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(8, 17)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(104, 20)
        Me.Label52.TabIndex = 19
        Me.Label52.Text = "Справка №"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(206, 17)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(88, 20)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "Строка №"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabUpolnom
        '
        Me.TabUpolnom.Controls.Add(Me.GroupBox7)
        Me.TabUpolnom.Controls.Add(Me.GroupBox6)
        Me.TabUpolnom.Controls.Add(Me.GroupBox5)
        Me.TabUpolnom.Location = New System.Drawing.Point(4, 22)
        Me.TabUpolnom.Name = "TabUpolnom"
        Me.TabUpolnom.Size = New System.Drawing.Size(732, 507)
        Me.TabUpolnom.TabIndex = 3
        Me.TabUpolnom.Text = "3. Подписи уполномоченных лиц"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label68)
        Me.GroupBox7.Controls.Add(Me.Label69)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 168)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(711, 72)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(591, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(591, 20)
        Me.tbDOLUpolnomR2.TabIndex = 7
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(8, 20)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 20)
        Me.Label68.TabIndex = 3
        Me.Label68.Text = "Должность"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(8, 44)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(96, 20)
        Me.Label69.TabIndex = 2
        Me.Label69.Text = "Ф.И.О."
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.Label70)
        Me.GroupBox6.Controls.Add(Me.Label71)
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(711, 72)
        Me.GroupBox6.TabIndex = 8
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomR1.MaxLength = 100
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(591, 20)
        Me.tbDOLUpolnomR1.TabIndex = 4
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(591, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 5
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(8, 44)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(96, 20)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Ф.И.О."
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(8, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(96, 20)
        Me.Label71.TabIndex = 1
        Me.Label71.Text = "Должность"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.Label72)
        Me.GroupBox5.Controls.Add(Me.Label73)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(711, 72)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 20)
        Me.tbDOLUpolnomB.MaxLength = 100
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(591, 20)
        Me.tbDOLUpolnomB.TabIndex = 1
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 44)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(591, 21)
        Me.cmbFIOUpolnomB.TabIndex = 2
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(8, 44)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(96, 20)
        Me.Label72.TabIndex = 1
        Me.Label72.Text = "Ф.И.О."
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(8, 20)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(96, 20)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "Должность"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmSPR_VAL_OPRD_138I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(754, 678)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.tbD_ACCEPT)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.tbD_PRED_BANK)
        Me.Controls.Add(Me.cmbNumberSpravki)
        Me.Controls.Add(Me.tbNumberSpravki)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.TabSPR_VAL_OPR)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = My.Resources.Resources.ico_SVO
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(703, 663)
        Me.Name = "FrmSPR_VAL_OPRD_138I"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabSPR_VAL_OPR.ResumeLayout(False)
        Me.TabOSNOV.ResumeLayout(False)
        Me.TabOSNOV.PerformLayout()
        Me.TabDopInfo.ResumeLayout(False)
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
