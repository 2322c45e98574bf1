Partial Class FrmIn_PartnerD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.CmbNameCountry = New System.Windows.Forms.ComboBox()
        Me.CmbCountry = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtName = New System.Windows.Forms.TextBox()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.TabIn_Partner = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.TabOsnRekv = New System.Windows.Forms.TabPage()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.TxtDGR = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbOKATO = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.tbKIO = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbTYPE = New System.Windows.Forms.ComboBox()
        Me.TxtOKPO = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtOGRNIP = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtOffice = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtKorpus = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtHouse = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtStreet = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtPunkt = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TxtRegion = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TabDopRekv321P = New System.Windows.Forms.TabPage()
        Me.gbAdrPlaceLoc = New System.Windows.Forms.GroupBox()
        Me.tbMC_03 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.tbMC_02 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.tbMC_01 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.tbVD07 = New System.Windows.Forms.TextBox()
        Me.tbVD06 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.tbVD05 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.cmbVD04 = New System.Windows.Forms.ComboBox()
        Me.grbCertif321P = New System.Windows.Forms.GroupBox()
        Me.lbForFocus2 = New System.Windows.Forms.Label()
        Me.tbSD0 = New System.Windows.Forms.TextBox()
        Me.tbBP_0 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.tbVD03 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.tbGR0 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.tbVD02 = New System.Windows.Forms.TextBox()
        Me.tbVD01 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.cmbKD0 = New System.Windows.Forms.ComboBox()
        Me.gbAdrLoc = New System.Windows.Forms.GroupBox()
        Me.btnFillFromOsnRekv = New System.Windows.Forms.Button()
        Me.tbOffice_O0 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.tbKorpus_K0 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.tbHouse_D0 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.tbStreet_U0 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.tbPunkt_G0 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.tbRegion_R0 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cmbKODCN0 = New System.Windows.Forms.ComboBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.cmbOKATO_LOC = New System.Windows.Forms.ComboBox()
        Me.chkInclude321P = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblMsg321P = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.tbTypeInPartner = New System.Windows.Forms.TextBox()
        Me.TTKodCertif = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkStream = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkPRIZ_AFFILIATED = New System.Windows.Forms.CheckBox()
        Me.TabIn_Partner.SuspendLayout()
        Me.TabOsnRekv.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabDopRekv321P.SuspendLayout()
        Me.gbAdrPlaceLoc.SuspendLayout()
        Me.grbCertif321P.SuspendLayout()
        Me.gbAdrLoc.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbINN
        '
        Me.tbINN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbINN.Location = New System.Drawing.Point(226, 215)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(198, 20)
        Me.tbINN.TabIndex = 12
        '
        'CmbNameCountry
        '
        Me.CmbNameCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbNameCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmbNameCountry.Location = New System.Drawing.Point(293, 40)
        Me.CmbNameCountry.Name = "CmbNameCountry"
        Me.CmbNameCountry.Size = New System.Drawing.Size(322, 21)
        Me.CmbNameCountry.TabIndex = 3
        '
        'CmbCountry
        '
        Me.CmbCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmbCountry.Location = New System.Drawing.Point(218, 40)
        Me.CmbCountry.MaxLength = 3
        Me.CmbCountry.Name = "CmbCountry"
        Me.CmbCountry.Size = New System.Drawing.Size(69, 21)
        Me.CmbCountry.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Наименование"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtName.Location = New System.Drawing.Point(218, 15)
        Me.TxtName.MaxLength = 300
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(397, 20)
        Me.TxtName.TabIndex = 1
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Location = New System.Drawing.Point(465, 570)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(93, 23)
        Me.BtnAdd.TabIndex = 20
        Me.BtnAdd.Text = "Добавить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(564, 570)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 21
        Me.BtnExit.Text = "Закрыть"
        '
        'TabIn_Partner
        '
        Me.TabIn_Partner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabIn_Partner.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabIn_Partner.Controls.Add(Me.TabNotVisible)
        Me.TabIn_Partner.Controls.Add(Me.TabOsnRekv)
        Me.TabIn_Partner.Controls.Add(Me.TabDopRekv321P)
        Me.TabIn_Partner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabIn_Partner.HotTrack = True
        Me.TabIn_Partner.ItemSize = New System.Drawing.Size(233, 32)
        Me.TabIn_Partner.Location = New System.Drawing.Point(8, 8)
        Me.TabIn_Partner.Multiline = True
        Me.TabIn_Partner.Name = "TabIn_Partner"
        Me.TabIn_Partner.SelectedIndex = 0
        Me.TabIn_Partner.ShowToolTips = True
        Me.TabIn_Partner.Size = New System.Drawing.Size(653, 556)
        Me.TabIn_Partner.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabIn_Partner.TabIndex = 52
        Me.TabIn_Partner.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 36)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(645, 516)
        Me.TabNotVisible.TabIndex = 2
        '
        'TabOsnRekv
        '
        Me.TabOsnRekv.BackColor = System.Drawing.SystemColors.Control
        Me.TabOsnRekv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOsnRekv.Controls.Add(Me.GroupBox)
        Me.TabOsnRekv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabOsnRekv.Location = New System.Drawing.Point(4, 36)
        Me.TabOsnRekv.Name = "TabOsnRekv"
        Me.TabOsnRekv.Size = New System.Drawing.Size(645, 516)
        Me.TabOsnRekv.TabIndex = 0
        Me.TabOsnRekv.Text = "1. Основные реквизиты "
        Me.TabOsnRekv.ToolTipText = "Основные реквизиты "
        Me.TabOsnRekv.Visible = False
        '
        'GroupBox
        '
        Me.GroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox.Controls.Add(Me.chkPRIZ_AFFILIATED)
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.TxtDGR)
        Me.GroupBox.Controls.Add(Me.Label15)
        Me.GroupBox.Controls.Add(Me.GroupBox2)
        Me.GroupBox.Controls.Add(Me.cmbOKATO)
        Me.GroupBox.Controls.Add(Me.Label39)
        Me.GroupBox.Controls.Add(Me.tbKIO)
        Me.GroupBox.Controls.Add(Me.Label53)
        Me.GroupBox.Controls.Add(Me.Label25)
        Me.GroupBox.Controls.Add(Me.cmbTYPE)
        Me.GroupBox.Controls.Add(Me.TxtOKPO)
        Me.GroupBox.Controls.Add(Me.Label14)
        Me.GroupBox.Controls.Add(Me.Label12)
        Me.GroupBox.Controls.Add(Me.TxtOGRNIP)
        Me.GroupBox.Controls.Add(Me.Label10)
        Me.GroupBox.Controls.Add(Me.TxtOffice)
        Me.GroupBox.Controls.Add(Me.Label9)
        Me.GroupBox.Controls.Add(Me.TxtKorpus)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.TxtHouse)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.TxtStreet)
        Me.GroupBox.Controls.Add(Me.Label27)
        Me.GroupBox.Controls.Add(Me.TxtPunkt)
        Me.GroupBox.Controls.Add(Me.Label28)
        Me.GroupBox.Controls.Add(Me.TxtRegion)
        Me.GroupBox.Controls.Add(Me.Label30)
        Me.GroupBox.Controls.Add(Me.tbINN)
        Me.GroupBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox.Size = New System.Drawing.Size(636, 499)
        Me.GroupBox.TabIndex = 0
        Me.GroupBox.TabStop = False
        '
        'TxtDGR
        '
        Me.TxtDGR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtDGR.Location = New System.Drawing.Point(534, 240)
        Me.TxtDGR.MaxLength = 10
        Me.TxtDGR.Name = "TxtDGR"
        Me.TxtDGR.Size = New System.Drawing.Size(96, 20)
        Me.TxtDGR.TabIndex = 15
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(356, 240)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(173, 20)
        Me.Label15.TabIndex = 61
        Me.Label15.Text = "Дата гос. регистрации"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TxtName)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.CmbCountry)
        Me.GroupBox2.Controls.Add(Me.CmbNameCountry)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(622, 71)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Обязательные для заполнения реквизиты"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 40)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(204, 21)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Код страны"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOKATO
        '
        Me.cmbOKATO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOKATO.DropDownWidth = 300
        Me.cmbOKATO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbOKATO.Location = New System.Drawing.Point(534, 215)
        Me.cmbOKATO.MaxLength = 2
        Me.cmbOKATO.Name = "cmbOKATO"
        Me.cmbOKATO.Size = New System.Drawing.Size(96, 21)
        Me.cmbOKATO.TabIndex = 13
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(431, 215)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(98, 21)
        Me.Label39.TabIndex = 58
        Me.Label39.Text = "ОКАТО"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKIO
        '
        Me.tbKIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKIO.Location = New System.Drawing.Point(534, 190)
        Me.tbKIO.MaxLength = 5
        Me.tbKIO.Name = "tbKIO"
        Me.tbKIO.Size = New System.Drawing.Size(96, 20)
        Me.tbKIO.TabIndex = 11
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(431, 190)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(98, 20)
        Me.Label53.TabIndex = 53
        Me.Label53.Text = "КИО"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 265)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(340, 21)
        Me.Label25.TabIndex = 51
        Me.Label25.Text = "Тип Иностранного Контрагента"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPE
        '
        Me.cmbTYPE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Items.AddRange(New Object() {"Юридическое лицо", "Физическое лицо", "Индивидуальный предприниматель", "Сам Банк"})
        Me.cmbTYPE.Location = New System.Drawing.Point(356, 265)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(274, 21)
        Me.cmbTYPE.TabIndex = 16
        '
        'TxtOKPO
        '
        Me.TxtOKPO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtOKPO.Location = New System.Drawing.Point(226, 240)
        Me.TxtOKPO.MaxLength = 10
        Me.TxtOKPO.Name = "TxtOKPO"
        Me.TxtOKPO.Size = New System.Drawing.Size(122, 20)
        Me.TxtOKPO.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 240)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(212, 20)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "ОКПО"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 215)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(212, 20)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "ИНН"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOGRNIP
        '
        Me.TxtOGRNIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtOGRNIP.Location = New System.Drawing.Point(226, 190)
        Me.TxtOGRNIP.MaxLength = 20
        Me.TxtOGRNIP.Name = "TxtOGRNIP"
        Me.TxtOGRNIP.Size = New System.Drawing.Size(198, 20)
        Me.TxtOGRNIP.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 190)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(212, 20)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "ОГРН / ОГРНИП / Рег.номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOffice
        '
        Me.TxtOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtOffice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtOffice.Location = New System.Drawing.Point(579, 164)
        Me.TxtOffice.MaxLength = 7
        Me.TxtOffice.Name = "TxtOffice"
        Me.TxtOffice.Size = New System.Drawing.Size(51, 20)
        Me.TxtOffice.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(466, 164)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Офис (квартира)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtKorpus
        '
        Me.TxtKorpus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtKorpus.Location = New System.Drawing.Point(411, 164)
        Me.TxtKorpus.MaxLength = 7
        Me.TxtKorpus.Name = "TxtKorpus"
        Me.TxtKorpus.Size = New System.Drawing.Size(51, 20)
        Me.TxtKorpus.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(285, 164)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(122, 20)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Корпус (строение)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtHouse
        '
        Me.TxtHouse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtHouse.Location = New System.Drawing.Point(226, 164)
        Me.TxtHouse.MaxLength = 7
        Me.TxtHouse.Name = "TxtHouse"
        Me.TxtHouse.Size = New System.Drawing.Size(53, 20)
        Me.TxtHouse.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(212, 20)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Номер дома (владение)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtStreet
        '
        Me.TxtStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtStreet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtStreet.Location = New System.Drawing.Point(226, 140)
        Me.TxtStreet.MaxLength = 40
        Me.TxtStreet.Name = "TxtStreet"
        Me.TxtStreet.Size = New System.Drawing.Size(404, 20)
        Me.TxtStreet.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 140)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(212, 20)
        Me.Label27.TabIndex = 10
        Me.Label27.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPunkt
        '
        Me.TxtPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPunkt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtPunkt.Location = New System.Drawing.Point(226, 115)
        Me.TxtPunkt.MaxLength = 40
        Me.TxtPunkt.Name = "TxtPunkt"
        Me.TxtPunkt.Size = New System.Drawing.Size(404, 20)
        Me.TxtPunkt.TabIndex = 5
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 115)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(212, 20)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Город (населённый пункт)"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRegion
        '
        Me.TxtRegion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRegion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtRegion.Location = New System.Drawing.Point(226, 90)
        Me.TxtRegion.MaxLength = 40
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.Size = New System.Drawing.Size(404, 20)
        Me.TxtRegion.TabIndex = 4
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 90)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(212, 20)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "Район (регион)"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabDopRekv321P
        '
        Me.TabDopRekv321P.Controls.Add(Me.gbAdrPlaceLoc)
        Me.TabDopRekv321P.Controls.Add(Me.grbCertif321P)
        Me.TabDopRekv321P.Controls.Add(Me.gbAdrLoc)
        Me.TabDopRekv321P.Controls.Add(Me.chkInclude321P)
        Me.TabDopRekv321P.Controls.Add(Me.GroupBox1)
        Me.TabDopRekv321P.Controls.Add(Me.Label70)
        Me.TabDopRekv321P.Controls.Add(Me.tbTypeInPartner)
        Me.TabDopRekv321P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabDopRekv321P.Location = New System.Drawing.Point(4, 36)
        Me.TabDopRekv321P.Name = "TabDopRekv321P"
        Me.TabDopRekv321P.Size = New System.Drawing.Size(645, 516)
        Me.TabDopRekv321P.TabIndex = 3
        Me.TabDopRekv321P.Text = "2. Реквизиты для 321-П"
        Me.TabDopRekv321P.ToolTipText = "Дополнительные реквизиты, необходимые при формировании 321-П"
        Me.TabDopRekv321P.Visible = False
        '
        'gbAdrPlaceLoc
        '
        Me.gbAdrPlaceLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAdrPlaceLoc.Controls.Add(Me.tbMC_03)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label63)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label62)
        Me.gbAdrPlaceLoc.Controls.Add(Me.tbMC_02)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label59)
        Me.gbAdrPlaceLoc.Controls.Add(Me.tbMC_01)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label58)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label57)
        Me.gbAdrPlaceLoc.Controls.Add(Me.tbVD07)
        Me.gbAdrPlaceLoc.Controls.Add(Me.tbVD06)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label54)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label52)
        Me.gbAdrPlaceLoc.Controls.Add(Me.tbVD05)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label55)
        Me.gbAdrPlaceLoc.Controls.Add(Me.Label56)
        Me.gbAdrPlaceLoc.Controls.Add(Me.cmbVD04)
        Me.gbAdrPlaceLoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbAdrPlaceLoc.Location = New System.Drawing.Point(8, 384)
        Me.gbAdrPlaceLoc.Name = "gbAdrPlaceLoc"
        Me.gbAdrPlaceLoc.Size = New System.Drawing.Size(632, 128)
        Me.gbAdrPlaceLoc.TabIndex = 18
        Me.gbAdrPlaceLoc.TabStop = False
        Me.gbAdrPlaceLoc.Text = "Документ, подтверждающий право на пребывание (проживание) в РФ"
        '
        'tbMC_03
        '
        Me.tbMC_03.Location = New System.Drawing.Point(448, 90)
        Me.tbMC_03.MaxLength = 10
        Me.tbMC_03.Name = "tbMC_03"
        Me.tbMC_03.Size = New System.Drawing.Size(176, 20)
        Me.tbMC_03.TabIndex = 25
        '
        'Label63
        '
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(416, 90)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(24, 20)
        Me.Label63.TabIndex = 154
        Me.Label63.Text = "по"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label62
        '
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(246, 90)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(16, 20)
        Me.Label62.TabIndex = 153
        Me.Label62.Text = "с"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMC_02
        '
        Me.tbMC_02.Location = New System.Drawing.Point(262, 90)
        Me.tbMC_02.MaxLength = 10
        Me.tbMC_02.Name = "tbMC_02"
        Me.tbMC_02.Size = New System.Drawing.Size(146, 20)
        Me.tbMC_02.TabIndex = 24
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(8, 90)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(237, 28)
        Me.Label59.TabIndex = 151
        Me.Label59.Text = "Срок действия права на пребывание в соответствии с миграционной картой"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbMC_01
        '
        Me.tbMC_01.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbMC_01.Location = New System.Drawing.Point(262, 65)
        Me.tbMC_01.MaxLength = 15
        Me.tbMC_01.Name = "tbMC_01"
        Me.tbMC_01.Size = New System.Drawing.Size(362, 20)
        Me.tbMC_01.TabIndex = 23
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(8, 65)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(237, 20)
        Me.Label58.TabIndex = 149
        Me.Label58.Text = "Номер миграционной карты"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label57
        '
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(416, 40)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(24, 20)
        Me.Label57.TabIndex = 148
        Me.Label57.Text = "по"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbVD07
        '
        Me.tbVD07.Location = New System.Drawing.Point(448, 40)
        Me.tbVD07.MaxLength = 10
        Me.tbVD07.Name = "tbVD07"
        Me.tbVD07.Size = New System.Drawing.Size(176, 20)
        Me.tbVD07.TabIndex = 22
        '
        'tbVD06
        '
        Me.tbVD06.Location = New System.Drawing.Point(262, 40)
        Me.tbVD06.MaxLength = 10
        Me.tbVD06.Name = "tbVD06"
        Me.tbVD06.Size = New System.Drawing.Size(146, 20)
        Me.tbVD06.TabIndex = 21
        '
        'Label54
        '
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(247, 40)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(16, 20)
        Me.Label54.TabIndex = 145
        Me.Label54.Text = "с"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(8, 40)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(237, 20)
        Me.Label52.TabIndex = 144
        Me.Label52.Text = "Срок действия права на пребывание"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVD05
        '
        Me.tbVD05.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVD05.Location = New System.Drawing.Point(448, 15)
        Me.tbVD05.MaxLength = 30
        Me.tbVD05.Name = "tbVD05"
        Me.tbVD05.Size = New System.Drawing.Size(176, 20)
        Me.tbVD05.TabIndex = 20
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(240, 15)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(200, 20)
        Me.Label55.TabIndex = 143
        Me.Label55.Text = "Серия и номер (слитно)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 15)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(144, 21)
        Me.Label56.TabIndex = 142
        Me.Label56.Text = "Код вида документа"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVD04
        '
        Me.cmbVD04.DropDownWidth = 500
        Me.cmbVD04.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbVD04.Location = New System.Drawing.Point(160, 15)
        Me.cmbVD04.MaxLength = 2
        Me.cmbVD04.Name = "cmbVD04"
        Me.cmbVD04.Size = New System.Drawing.Size(72, 21)
        Me.cmbVD04.TabIndex = 19
        '
        'grbCertif321P
        '
        Me.grbCertif321P.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbCertif321P.Controls.Add(Me.lbForFocus2)
        Me.grbCertif321P.Controls.Add(Me.tbSD0)
        Me.grbCertif321P.Controls.Add(Me.tbBP_0)
        Me.grbCertif321P.Controls.Add(Me.Label61)
        Me.grbCertif321P.Controls.Add(Me.tbVD03)
        Me.grbCertif321P.Controls.Add(Me.Label60)
        Me.grbCertif321P.Controls.Add(Me.Label49)
        Me.grbCertif321P.Controls.Add(Me.tbGR0)
        Me.grbCertif321P.Controls.Add(Me.Label48)
        Me.grbCertif321P.Controls.Add(Me.tbVD02)
        Me.grbCertif321P.Controls.Add(Me.tbVD01)
        Me.grbCertif321P.Controls.Add(Me.Label50)
        Me.grbCertif321P.Controls.Add(Me.Label51)
        Me.grbCertif321P.Controls.Add(Me.cmbKD0)
        Me.grbCertif321P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbCertif321P.Location = New System.Drawing.Point(8, 256)
        Me.grbCertif321P.Name = "grbCertif321P"
        Me.grbCertif321P.Size = New System.Drawing.Size(632, 125)
        Me.grbCertif321P.TabIndex = 10
        Me.grbCertif321P.TabStop = False
        Me.grbCertif321P.Text = "Документ, удостоверяющий личность физического лица,  индивидульного предпринимате" & _
            "ля"
        '
        'lbForFocus2
        '
        Me.lbForFocus2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbForFocus2.Location = New System.Drawing.Point(578, 91)
        Me.lbForFocus2.Name = "lbForFocus2"
        Me.lbForFocus2.Size = New System.Drawing.Size(48, 1)
        Me.lbForFocus2.TabIndex = 153
        '
        'tbSD0
        '
        Me.tbSD0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbSD0.Location = New System.Drawing.Point(353, 18)
        Me.tbSD0.MaxLength = 20
        Me.tbSD0.Name = "tbSD0"
        Me.tbSD0.Size = New System.Drawing.Size(69, 20)
        Me.tbSD0.TabIndex = 11
        '
        'tbBP_0
        '
        Me.tbBP_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBP_0.Location = New System.Drawing.Point(160, 94)
        Me.tbBP_0.MaxLength = 254
        Me.tbBP_0.Name = "tbBP_0"
        Me.tbBP_0.Size = New System.Drawing.Size(464, 20)
        Me.tbBP_0.TabIndex = 16
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 94)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(144, 20)
        Me.Label61.TabIndex = 152
        Me.Label61.Text = "Место рождения"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVD03
        '
        Me.tbVD03.Location = New System.Drawing.Point(181, 69)
        Me.tbVD03.MaxLength = 10
        Me.tbVD03.Name = "tbVD03"
        Me.tbVD03.Size = New System.Drawing.Size(104, 20)
        Me.tbVD03.TabIndex = 14
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(292, 69)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(168, 20)
        Me.Label60.TabIndex = 150
        Me.Label60.Text = "Дата рождения"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(8, 43)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(414, 20)
        Me.Label49.TabIndex = 147
        Me.Label49.Text = "Наименование органа, выдавшего документ и код подразделения"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbGR0
        '
        Me.tbGR0.Location = New System.Drawing.Point(468, 69)
        Me.tbGR0.MaxLength = 10
        Me.tbGR0.Name = "tbGR0"
        Me.tbGR0.Size = New System.Drawing.Size(106, 20)
        Me.tbGR0.TabIndex = 15
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(8, 69)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(167, 20)
        Me.Label48.TabIndex = 149
        Me.Label48.Text = "Дата выдачи документа"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVD02
        '
        Me.tbVD02.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVD02.Location = New System.Drawing.Point(428, 43)
        Me.tbVD02.MaxLength = 254
        Me.tbVD02.Name = "tbVD02"
        Me.tbVD02.Size = New System.Drawing.Size(195, 20)
        Me.tbVD02.TabIndex = 13
        '
        'tbVD01
        '
        Me.tbVD01.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVD01.Location = New System.Drawing.Point(428, 18)
        Me.tbVD01.MaxLength = 13
        Me.tbVD01.Name = "tbVD01"
        Me.tbVD01.Size = New System.Drawing.Size(195, 20)
        Me.tbVD01.TabIndex = 12
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(240, 18)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(107, 20)
        Me.Label50.TabIndex = 143
        Me.Label50.Text = "Серия и номер"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(8, 18)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(144, 21)
        Me.Label51.TabIndex = 142
        Me.Label51.Text = "Код вида документа"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKD0
        '
        Me.cmbKD0.DropDownWidth = 500
        Me.cmbKD0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbKD0.Location = New System.Drawing.Point(160, 18)
        Me.cmbKD0.MaxLength = 2
        Me.cmbKD0.Name = "cmbKD0"
        Me.cmbKD0.Size = New System.Drawing.Size(72, 21)
        Me.cmbKD0.TabIndex = 10
        '
        'gbAdrLoc
        '
        Me.gbAdrLoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAdrLoc.Controls.Add(Me.btnFillFromOsnRekv)
        Me.gbAdrLoc.Controls.Add(Me.tbOffice_O0)
        Me.gbAdrLoc.Controls.Add(Me.Label47)
        Me.gbAdrLoc.Controls.Add(Me.tbKorpus_K0)
        Me.gbAdrLoc.Controls.Add(Me.Label46)
        Me.gbAdrLoc.Controls.Add(Me.tbHouse_D0)
        Me.gbAdrLoc.Controls.Add(Me.Label45)
        Me.gbAdrLoc.Controls.Add(Me.tbStreet_U0)
        Me.gbAdrLoc.Controls.Add(Me.Label65)
        Me.gbAdrLoc.Controls.Add(Me.tbPunkt_G0)
        Me.gbAdrLoc.Controls.Add(Me.Label66)
        Me.gbAdrLoc.Controls.Add(Me.tbRegion_R0)
        Me.gbAdrLoc.Controls.Add(Me.Label67)
        Me.gbAdrLoc.Controls.Add(Me.Label68)
        Me.gbAdrLoc.Controls.Add(Me.cmbKODCN0)
        Me.gbAdrLoc.Controls.Add(Me.Label69)
        Me.gbAdrLoc.Controls.Add(Me.cmbOKATO_LOC)
        Me.gbAdrLoc.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbAdrLoc.Location = New System.Drawing.Point(8, 115)
        Me.gbAdrLoc.Name = "gbAdrLoc"
        Me.gbAdrLoc.Size = New System.Drawing.Size(632, 141)
        Me.gbAdrLoc.TabIndex = 1
        Me.gbAdrLoc.TabStop = False
        Me.gbAdrLoc.Text = "Местонахождение (место пребывания)"
        '
        'btnFillFromOsnRekv
        '
        Me.btnFillFromOsnRekv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillFromOsnRekv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFillFromOsnRekv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFillFromOsnRekv.Location = New System.Drawing.Point(303, 14)
        Me.btnFillFromOsnRekv.Name = "btnFillFromOsnRekv"
        Me.btnFillFromOsnRekv.Size = New System.Drawing.Size(321, 23)
        Me.btnFillFromOsnRekv.TabIndex = 1
        Me.btnFillFromOsnRekv.TabStop = False
        Me.btnFillFromOsnRekv.Text = "Заполнить информацией из основных реквизитов"
        '
        'tbOffice_O0
        '
        Me.tbOffice_O0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOffice_O0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbOffice_O0.Location = New System.Drawing.Point(565, 115)
        Me.tbOffice_O0.MaxLength = 7
        Me.tbOffice_O0.Name = "tbOffice_O0"
        Me.tbOffice_O0.Size = New System.Drawing.Size(58, 20)
        Me.tbOffice_O0.TabIndex = 9
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(445, 115)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(114, 20)
        Me.Label47.TabIndex = 165
        Me.Label47.Text = "Офис (квартира)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKorpus_K0
        '
        Me.tbKorpus_K0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKorpus_K0.Location = New System.Drawing.Point(367, 115)
        Me.tbKorpus_K0.MaxLength = 7
        Me.tbKorpus_K0.Name = "tbKorpus_K0"
        Me.tbKorpus_K0.Size = New System.Drawing.Size(69, 20)
        Me.tbKorpus_K0.TabIndex = 8
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(240, 115)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(123, 20)
        Me.Label46.TabIndex = 163
        Me.Label46.Text = "Корпус (строение)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbHouse_D0
        '
        Me.tbHouse_D0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbHouse_D0.Location = New System.Drawing.Point(160, 115)
        Me.tbHouse_D0.MaxLength = 7
        Me.tbHouse_D0.Name = "tbHouse_D0"
        Me.tbHouse_D0.Size = New System.Drawing.Size(72, 20)
        Me.tbHouse_D0.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 115)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(144, 20)
        Me.Label45.TabIndex = 161
        Me.Label45.Text = "Дом (владение)"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbStreet_U0
        '
        Me.tbStreet_U0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet_U0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbStreet_U0.Location = New System.Drawing.Point(251, 90)
        Me.tbStreet_U0.MaxLength = 40
        Me.tbStreet_U0.Name = "tbStreet_U0"
        Me.tbStreet_U0.Size = New System.Drawing.Size(372, 20)
        Me.tbStreet_U0.TabIndex = 6
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(8, 90)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(237, 20)
        Me.Label65.TabIndex = 159
        Me.Label65.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPunkt_G0
        '
        Me.tbPunkt_G0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPunkt_G0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPunkt_G0.Location = New System.Drawing.Point(251, 65)
        Me.tbPunkt_G0.MaxLength = 40
        Me.tbPunkt_G0.Name = "tbPunkt_G0"
        Me.tbPunkt_G0.Size = New System.Drawing.Size(372, 20)
        Me.tbPunkt_G0.TabIndex = 5
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Silver
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(8, 65)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(237, 20)
        Me.Label66.TabIndex = 157
        Me.Label66.Text = "Населённый пункт"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbRegion_R0
        '
        Me.tbRegion_R0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegion_R0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbRegion_R0.Location = New System.Drawing.Point(251, 40)
        Me.tbRegion_R0.MaxLength = 40
        Me.tbRegion_R0.Name = "tbRegion_R0"
        Me.tbRegion_R0.Size = New System.Drawing.Size(372, 20)
        Me.tbRegion_R0.TabIndex = 4
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Silver
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(8, 40)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(237, 20)
        Me.Label67.TabIndex = 155
        Me.Label67.Text = "Район (регион)"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(8, 15)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(80, 21)
        Me.Label68.TabIndex = 149
        Me.Label68.Text = "Код страны "
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODCN0
        '
        Me.cmbKODCN0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbKODCN0.Location = New System.Drawing.Point(96, 15)
        Me.cmbKODCN0.MaxLength = 3
        Me.cmbKODCN0.Name = "cmbKODCN0"
        Me.cmbKODCN0.Size = New System.Drawing.Size(56, 21)
        Me.cmbKODCN0.TabIndex = 2
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(160, 15)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(85, 21)
        Me.Label69.TabIndex = 153
        Me.Label69.Text = "Код ОКАТО"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOKATO_LOC
        '
        Me.cmbOKATO_LOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOKATO_LOC.DropDownWidth = 300
        Me.cmbOKATO_LOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbOKATO_LOC.Location = New System.Drawing.Point(251, 15)
        Me.cmbOKATO_LOC.MaxLength = 2
        Me.cmbOKATO_LOC.Name = "cmbOKATO_LOC"
        Me.cmbOKATO_LOC.Size = New System.Drawing.Size(46, 21)
        Me.cmbOKATO_LOC.TabIndex = 3
        '
        'chkInclude321P
        '
        Me.chkInclude321P.Location = New System.Drawing.Point(15, 65)
        Me.chkInclude321P.Name = "chkInclude321P"
        Me.chkInclude321P.Size = New System.Drawing.Size(616, 24)
        Me.chkInclude321P.TabIndex = 0
        Me.chkInclude321P.Text = "   Включать информацию по данному Иностранному Контрагенту в ОЭС"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LblMsg321P)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 59)
        Me.GroupBox1.TabIndex = 155
        Me.GroupBox1.TabStop = False
        '
        'LblMsg321P
        '
        Me.LblMsg321P.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMsg321P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LblMsg321P.Location = New System.Drawing.Point(16, 10)
        Me.LblMsg321P.Name = "LblMsg321P"
        Me.LblMsg321P.Size = New System.Drawing.Size(566, 46)
        Me.LblMsg321P.TabIndex = 7
        Me.LblMsg321P.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(15, 90)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(238, 20)
        Me.Label70.TabIndex = 52
        Me.Label70.Text = "Тип Иностранного Контрагента"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTypeInPartner
        '
        Me.tbTypeInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTypeInPartner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTypeInPartner.Location = New System.Drawing.Point(259, 90)
        Me.tbTypeInPartner.MaxLength = 300
        Me.tbTypeInPartner.Name = "tbTypeInPartner"
        Me.tbTypeInPartner.ReadOnly = True
        Me.tbTypeInPartner.Size = New System.Drawing.Size(381, 20)
        Me.tbTypeInPartner.TabIndex = 53
        Me.tbTypeInPartner.TabStop = False
        '
        'TTKodCertif
        '
        Me.TTKodCertif.AutoPopDelay = 15000
        Me.TTKodCertif.InitialDelay = 500
        Me.TTKodCertif.ReshowDelay = 100
        Me.TTKodCertif.ShowAlways = True
        '
        'chkStream
        '
        Me.chkStream.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkStream.AutoSize = True
        Me.chkStream.Location = New System.Drawing.Point(349, 573)
        Me.chkStream.Name = "chkStream"
        Me.chkStream.Size = New System.Drawing.Size(110, 17)
        Me.chkStream.TabIndex = 53
        Me.chkStream.Text = "Потоковый ввод"
        Me.chkStream.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 291)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(340, 21)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Признак аффилированного лица"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPRIZ_AFFILIATED
        '
        Me.chkPRIZ_AFFILIATED.AutoSize = True
        Me.chkPRIZ_AFFILIATED.Location = New System.Drawing.Point(356, 295)
        Me.chkPRIZ_AFFILIATED.Name = "chkPRIZ_AFFILIATED"
        Me.chkPRIZ_AFFILIATED.Size = New System.Drawing.Size(15, 14)
        Me.chkPRIZ_AFFILIATED.TabIndex = 63
        Me.chkPRIZ_AFFILIATED.UseVisualStyleBackColor = True
        '
        'FrmIn_PartnerD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(664, 598)
        Me.Controls.Add(Me.chkStream)
        Me.Controls.Add(Me.TabIn_Partner)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Icon = My.Resources.Resources.ico_InPart
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmIn_PartnerD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TabIn_Partner.ResumeLayout(False)
        Me.TabOsnRekv.ResumeLayout(False)
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabDopRekv321P.ResumeLayout(False)
        Me.TabDopRekv321P.PerformLayout()
        Me.gbAdrPlaceLoc.ResumeLayout(False)
        Me.gbAdrPlaceLoc.PerformLayout()
        Me.grbCertif321P.ResumeLayout(False)
        Me.grbCertif321P.PerformLayout()
        Me.gbAdrLoc.ResumeLayout(False)
        Me.gbAdrLoc.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
