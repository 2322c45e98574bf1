Partial Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPS_Contract))
        Me.TabPS_Contract = New System.Windows.Forms.TabControl
        Me.TabResidentRekvizit = New System.Windows.Forms.TabPage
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
        Me.BtnRekvFromSprav = New System.Windows.Forms.Button
        Me.TabIn_PartnerRekvizit = New System.Windows.Forms.TabPage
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
        Me.chkF1_R3_G10 = New System.Windows.Forms.CheckBox
        Me.chkF1_R3_G9 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbF1_R3_G8 = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.tbR3_G7 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.tbD_END = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbSUMK = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.tbKVALK = New System.Windows.Forms.TextBox
        Me.tbNameValw = New System.Windows.Forms.TextBox
        Me.TabRazreshenia = New System.Windows.Forms.TabPage
        Me.cmbNameVALK4 = New System.Windows.Forms.ComboBox
        Me.cmbVALK4 = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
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
        Me.TabDopInformation = New System.Windows.Forms.TabPage
        Me.tbD_SIGN_PEREOF = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.BtnPS_MOD = New System.Windows.Forms.Button
        Me.tbD_PRED_PEREOF = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.lbN_PS_MOD = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.tbPRIM = New System.Windows.Forms.TextBox
        Me.tbD_PS_MOD = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbN_PS_MOD = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.tbSALDO_VALK = New System.Windows.Forms.TextBox
        Me.cmbSALDO_VALK = New System.Windows.Forms.ComboBox
        Me.tbSALDO_SUMK_DR = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.tbD_CLOSE_DR = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.tbN_PS_DR = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tbN_PS_OLD = New System.Windows.Forms.TextBox
        Me.TabSpecInfo = New System.Windows.Forms.TabPage
        Me.LbForFocus = New System.Windows.Forms.Label
        Me.cmbF1_R62_SROK = New System.Windows.Forms.ComboBox
        Me.tbF1_R63_D_LIST2 = New System.Windows.Forms.TextBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.tbF1_R61_USL = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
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
        Me.cmbExit = New System.Windows.Forms.Button
        Me.cmbSave = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbN_PS = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbRegN1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbRegN2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbRezerv = New System.Windows.Forms.TextBox
        Me.tbKodContract = New System.Windows.Forms.TextBox
        Me.tbD_PS = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.BtnAutor = New System.Windows.Forms.Button
        Me.TTKodUsl = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label54 = New System.Windows.Forms.Label
        Me.tbD_PRED = New System.Windows.Forms.TextBox
        Me.TabPS_Contract.SuspendLayout()
        Me.TabResidentRekvizit.SuspendLayout()
        Me.TabIn_PartnerRekvizit.SuspendLayout()
        Me.GpbIN_PART.SuspendLayout()
        Me.TabContractRekvizit.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.TabRazreshenia.SuspendLayout()
        CType(Me.gridRAZRESH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDopInformation.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabSpecInfo.SuspendLayout()
        Me.TabInfClosePs.SuspendLayout()
        Me.TabPodpisi.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPS_Contract
        '
        Me.TabPS_Contract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPS_Contract.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabPS_Contract.Controls.Add(Me.TabResidentRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabIn_PartnerRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabContractRekvizit)
        Me.TabPS_Contract.Controls.Add(Me.TabRazreshenia)
        Me.TabPS_Contract.Controls.Add(Me.TabDopInformation)
        Me.TabPS_Contract.Controls.Add(Me.TabSpecInfo)
        Me.TabPS_Contract.Controls.Add(Me.TabInfClosePs)
        Me.TabPS_Contract.Controls.Add(Me.TabPodpisi)
        Me.TabPS_Contract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabPS_Contract.HotTrack = True
        Me.TabPS_Contract.ItemSize = New System.Drawing.Size(400, 18)
        Me.TabPS_Contract.Location = New System.Drawing.Point(16, 101)
        Me.TabPS_Contract.Multiline = True
        Me.TabPS_Contract.Name = "TabPS_Contract"
        Me.TabPS_Contract.SelectedIndex = 0
        Me.TabPS_Contract.Size = New System.Drawing.Size(664, 420)
        Me.TabPS_Contract.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabPS_Contract.TabIndex = 8
        Me.TabPS_Contract.TabStop = False
        '
        'TabResidentRekvizit
        '
        Me.TabResidentRekvizit.AutoScroll = True
        Me.TabResidentRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.TabResidentRekvizit.Controls.Add(Me.BtnRekvFromSprav)
        Me.TabResidentRekvizit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TabResidentRekvizit.Location = New System.Drawing.Point(4, 64)
        Me.TabResidentRekvizit.Name = "TabResidentRekvizit"
        Me.TabResidentRekvizit.Size = New System.Drawing.Size(656, 352)
        Me.TabResidentRekvizit.TabIndex = 0
        Me.TabResidentRekvizit.Text = "1. Сведения о резиденте"
        '
        'tbKPP
        '
        Me.tbKPP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKPP.Location = New System.Drawing.Point(359, 255)
        Me.tbKPP.MaxLength = 9
        Me.tbKPP.Name = "tbKPP"
        Me.tbKPP.Size = New System.Drawing.Size(289, 20)
        Me.tbKPP.TabIndex = 26
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 255)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(345, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Код причины постановки на учет (КПП)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINN.Location = New System.Drawing.Point(359, 230)
        Me.tbINN.MaxLength = 12
        Me.tbINN.Name = "tbINN"
        Me.tbINN.Size = New System.Drawing.Size(289, 20)
        Me.tbINN.TabIndex = 24
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 230)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(345, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Идентификационный номер налогоплательщика (ИНН)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDGR
        '
        Me.tbDGR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDGR.Location = New System.Drawing.Point(359, 205)
        Me.tbDGR.MaxLength = 10
        Me.tbDGR.Name = "tbDGR"
        Me.tbDGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbDGR.Size = New System.Drawing.Size(289, 20)
        Me.tbDGR.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(345, 20)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Дата внесения записи в государственный реестр"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOGRN
        '
        Me.tbOGRN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOGRN.Location = New System.Drawing.Point(359, 180)
        Me.tbOGRN.MaxLength = 15
        Me.tbOGRN.Name = "tbOGRN"
        Me.tbOGRN.Size = New System.Drawing.Size(289, 20)
        Me.tbOGRN.TabIndex = 20
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 180)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(345, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Основной государственный регистрационный номер"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOffice
        '
        Me.tbOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOffice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOffice.Location = New System.Drawing.Point(554, 155)
        Me.tbOffice.MaxLength = 50
        Me.tbOffice.Name = "tbOffice"
        Me.tbOffice.Size = New System.Drawing.Size(94, 20)
        Me.tbOffice.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(432, 155)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(116, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Офис  (квартира)"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKorpus
        '
        Me.tbKorpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKorpus.Location = New System.Drawing.Point(359, 155)
        Me.tbKorpus.MaxLength = 50
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.Size = New System.Drawing.Size(65, 20)
        Me.tbKorpus.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(232, 155)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(121, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Корпус (строение)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbHouse
        '
        Me.tbHouse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbHouse.Location = New System.Drawing.Point(163, 155)
        Me.tbHouse.MaxLength = 50
        Me.tbHouse.Name = "tbHouse"
        Me.tbHouse.Size = New System.Drawing.Size(61, 20)
        Me.tbHouse.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(151, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Номер дома (владение)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbStreet
        '
        Me.tbStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbStreet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbStreet.Location = New System.Drawing.Point(235, 130)
        Me.tbStreet.MaxLength = 250
        Me.tbStreet.Name = "tbStreet"
        Me.tbStreet.Size = New System.Drawing.Size(413, 20)
        Me.tbStreet.TabIndex = 14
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
        Me.tbPunkt.Location = New System.Drawing.Point(235, 105)
        Me.tbPunkt.MaxLength = 50
        Me.tbPunkt.Name = "tbPunkt"
        Me.tbPunkt.Size = New System.Drawing.Size(413, 20)
        Me.tbPunkt.TabIndex = 13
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
        Me.tbCity.Location = New System.Drawing.Point(235, 80)
        Me.tbCity.MaxLength = 50
        Me.tbCity.Name = "tbCity"
        Me.tbCity.Size = New System.Drawing.Size(413, 20)
        Me.tbCity.TabIndex = 12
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
        Me.tbRegion.Location = New System.Drawing.Point(235, 55)
        Me.tbRegion.MaxLength = 50
        Me.tbRegion.Name = "tbRegion"
        Me.tbRegion.Size = New System.Drawing.Size(413, 20)
        Me.tbRegion.TabIndex = 11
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
        Me.tbSub.Location = New System.Drawing.Point(235, 30)
        Me.tbSub.MaxLength = 50
        Me.tbSub.Name = "tbSub"
        Me.tbSub.Size = New System.Drawing.Size(413, 20)
        Me.tbSub.TabIndex = 10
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
        Me.tbNameR.Location = New System.Drawing.Point(235, 5)
        Me.tbNameR.MaxLength = 300
        Me.tbNameR.Name = "tbNameR"
        Me.tbNameR.Size = New System.Drawing.Size(413, 20)
        Me.tbNameR.TabIndex = 9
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
        'BtnRekvFromSprav
        '
        Me.BtnRekvFromSprav.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnRekvFromSprav.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnRekvFromSprav.Location = New System.Drawing.Point(7, 280)
        Me.BtnRekvFromSprav.Name = "BtnRekvFromSprav"
        Me.BtnRekvFromSprav.Size = New System.Drawing.Size(184, 23)
        Me.BtnRekvFromSprav.TabIndex = 38
        Me.BtnRekvFromSprav.Text = "Заполнить из справочника"
        '
        'TabIn_PartnerRekvizit
        '
        Me.TabIn_PartnerRekvizit.AutoScroll = True
        Me.TabIn_PartnerRekvizit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.tbKod)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.Label21)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.tbCountry)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.Label20)
        Me.TabIn_PartnerRekvizit.Controls.Add(Me.GpbIN_PART)
        Me.TabIn_PartnerRekvizit.Location = New System.Drawing.Point(4, 64)
        Me.TabIn_PartnerRekvizit.Name = "TabIn_PartnerRekvizit"
        Me.TabIn_PartnerRekvizit.Size = New System.Drawing.Size(656, 352)
        Me.TabIn_PartnerRekvizit.TabIndex = 1
        Me.TabIn_PartnerRekvizit.Text = "2. Реквизиты Иностранного Контрагента"
        '
        'tbKod
        '
        Me.tbKod.Location = New System.Drawing.Point(183, 77)
        Me.tbKod.Name = "tbKod"
        Me.tbKod.ReadOnly = True
        Me.tbKod.Size = New System.Drawing.Size(65, 20)
        Me.tbKod.TabIndex = 7
        Me.tbKod.TabStop = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Location = New System.Drawing.Point(16, 77)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 20)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Код страны"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCountry
        '
        Me.tbCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCountry.Location = New System.Drawing.Point(183, 52)
        Me.tbCountry.Name = "tbCountry"
        Me.tbCountry.ReadOnly = True
        Me.tbCountry.Size = New System.Drawing.Size(441, 20)
        Me.tbCountry.TabIndex = 5
        Me.tbCountry.TabStop = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Location = New System.Drawing.Point(16, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(161, 20)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Наименование страны"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GpbIN_PART
        '
        Me.GpbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GpbIN_PART.Controls.Add(Me.tbInPartner)
        Me.GpbIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GpbIN_PART.Location = New System.Drawing.Point(8, 8)
        Me.GpbIN_PART.Name = "GpbIN_PART"
        Me.GpbIN_PART.Size = New System.Drawing.Size(640, 103)
        Me.GpbIN_PART.TabIndex = 1
        Me.GpbIN_PART.TabStop = False
        Me.GpbIN_PART.Text = "Иностранный Контрагент "
        '
        'tbInPartner
        '
        Me.tbInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbInPartner.Location = New System.Drawing.Point(8, 16)
        Me.tbInPartner.Name = "tbInPartner"
        Me.tbInPartner.ReadOnly = True
        Me.tbInPartner.Size = New System.Drawing.Size(619, 20)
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
        Me.TabContractRekvizit.Controls.Add(Me.chkF1_R3_G10)
        Me.TabContractRekvizit.Controls.Add(Me.chkF1_R3_G9)
        Me.TabContractRekvizit.Controls.Add(Me.Label19)
        Me.TabContractRekvizit.Controls.Add(Me.tbF1_R3_G8)
        Me.TabContractRekvizit.Controls.Add(Me.Label41)
        Me.TabContractRekvizit.Controls.Add(Me.Label44)
        Me.TabContractRekvizit.Controls.Add(Me.tbR3_G7)
        Me.TabContractRekvizit.Controls.Add(Me.Label42)
        Me.TabContractRekvizit.Controls.Add(Me.tbD_END)
        Me.TabContractRekvizit.Controls.Add(Me.Label40)
        Me.TabContractRekvizit.Controls.Add(Me.tbSUMK)
        Me.TabContractRekvizit.Controls.Add(Me.Label39)
        Me.TabContractRekvizit.Controls.Add(Me.tbKVALK)
        Me.TabContractRekvizit.Controls.Add(Me.tbNameValw)
        Me.TabContractRekvizit.Location = New System.Drawing.Point(4, 64)
        Me.TabContractRekvizit.Name = "TabContractRekvizit"
        Me.TabContractRekvizit.Size = New System.Drawing.Size(656, 352)
        Me.TabContractRekvizit.TabIndex = 2
        Me.TabContractRekvizit.Text = "3. Общие сведения о контракте"
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(607, 279)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 129
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(8, 105)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(159, 20)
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
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(640, 98)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Информация о Контракте"
        '
        'btnEditDogovor
        '
        Me.btnEditDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDogovor.Enabled = False
        Me.btnEditDogovor.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditDogovor.Location = New System.Drawing.Point(579, 70)
        Me.btnEditDogovor.Name = "btnEditDogovor"
        Me.btnEditDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnEditDogovor.TabIndex = 83
        Me.btnEditDogovor.TabStop = False
        Me.btnEditDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnEditDogovor, "Изменить Контракт (дополнительное соглашение)")
        '
        'btnAddDogovor
        '
        Me.btnAddDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDogovor.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDogovor.Location = New System.Drawing.Point(551, 70)
        Me.btnAddDogovor.Name = "btnAddDogovor"
        Me.btnAddDogovor.Size = New System.Drawing.Size(26, 22)
        Me.btnAddDogovor.TabIndex = 82
        Me.btnAddDogovor.TabStop = False
        Me.btnAddDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.btnAddDogovor, "Добавить Контракт (дополнительное соглашение)")
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(607, 70)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrDogovor.TabIndex = 81
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKodUsl.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Контракте (дополнительном соглашении)")
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(552, 16)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(80, 20)
        Me.tbD_KONTR.TabIndex = 10
        Me.tbD_KONTR.TabStop = False
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(399, 16)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(147, 20)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(165, 16)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(227, 20)
        Me.tbN_KONTR.TabIndex = 9
        Me.tbN_KONTR.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 16)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(151, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.btnFindDogovor.Size = New System.Drawing.Size(539, 22)
        Me.btnFindDogovor.TabIndex = 13
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать Контракт (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(552, 40)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(80, 20)
        Me.tbD_DOPSOGL.TabIndex = 12
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(399, 40)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(147, 20)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "Дата доп. соглашения"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(165, 40)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(227, 20)
        Me.tbN_DOPSOGL.TabIndex = 11
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 40)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(151, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label52.Location = New System.Drawing.Point(8, 280)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(482, 31)
        Me.Label52.TabIndex = 69
        Me.Label52.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости, операций неторгового характера "
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(498, 280)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(103, 21)
        Me.cmbVID_USLUG.TabIndex = 20
        '
        'chkF1_R3_G10
        '
        Me.chkF1_R3_G10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF1_R3_G10.Enabled = False
        Me.chkF1_R3_G10.Location = New System.Drawing.Point(635, 255)
        Me.chkF1_R3_G10.Name = "chkF1_R3_G10"
        Me.chkF1_R3_G10.Size = New System.Drawing.Size(13, 24)
        Me.chkF1_R3_G10.TabIndex = 19
        Me.chkF1_R3_G10.TabStop = False
        '
        'chkF1_R3_G9
        '
        Me.chkF1_R3_G9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkF1_R3_G9.Enabled = False
        Me.chkF1_R3_G9.Location = New System.Drawing.Point(635, 230)
        Me.chkF1_R3_G9.Name = "chkF1_R3_G9"
        Me.chkF1_R3_G9.Size = New System.Drawing.Size(13, 24)
        Me.chkF1_R3_G9.TabIndex = 18
        Me.chkF1_R3_G9.TabStop = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Location = New System.Drawing.Point(8, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(624, 20)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "Валютная оговорка"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF1_R3_G8
        '
        Me.tbF1_R3_G8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF1_R3_G8.Enabled = False
        Me.tbF1_R3_G8.Location = New System.Drawing.Point(635, 205)
        Me.tbF1_R3_G8.Name = "tbF1_R3_G8"
        Me.tbF1_R3_G8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbF1_R3_G8.Size = New System.Drawing.Size(13, 24)
        Me.tbF1_R3_G8.TabIndex = 17
        Me.tbF1_R3_G8.TabStop = False
        '
        'Label41
        '
        Me.Label41.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(8, 255)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(624, 20)
        Me.Label41.TabIndex = 19
        Me.Label41.Text = "Проведение строительных работ и подрядных работ за пределами РФ"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Location = New System.Drawing.Point(8, 230)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(624, 20)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Ввоз\вывоз товаров 16,17,19 разделов Товарной номенклатуры ВЭД"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbR3_G7
        '
        Me.tbR3_G7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbR3_G7.Location = New System.Drawing.Point(400, 180)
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
        Me.Label42.Size = New System.Drawing.Size(384, 20)
        Me.Label42.TabIndex = 13
        Me.Label42.Text = "Зачисление на счета за рубежом "
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(400, 155)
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
        Me.Label40.Size = New System.Drawing.Size(384, 20)
        Me.Label40.TabIndex = 10
        Me.Label40.Text = "Дата завершения исполнения обязательств по контракту"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(400, 130)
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
        Me.Label39.Size = New System.Drawing.Size(384, 20)
        Me.Label39.TabIndex = 8
        Me.Label39.Text = "Сумма"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKVALK
        '
        Me.tbKVALK.Location = New System.Drawing.Point(173, 105)
        Me.tbKVALK.MaxLength = 3
        Me.tbKVALK.Name = "tbKVALK"
        Me.tbKVALK.ReadOnly = True
        Me.tbKVALK.Size = New System.Drawing.Size(99, 20)
        Me.tbKVALK.TabIndex = 13
        Me.tbKVALK.TabStop = False
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(280, 104)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(368, 20)
        Me.tbNameValw.TabIndex = 4
        Me.tbNameValw.TabStop = False
        '
        'TabRazreshenia
        '
        Me.TabRazreshenia.AutoScroll = True
        Me.TabRazreshenia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabRazreshenia.Controls.Add(Me.cmbNameVALK4)
        Me.TabRazreshenia.Controls.Add(Me.cmbVALK4)
        Me.TabRazreshenia.Controls.Add(Me.Label69)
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
        Me.TabRazreshenia.Location = New System.Drawing.Point(4, 64)
        Me.TabRazreshenia.Name = "TabRazreshenia"
        Me.TabRazreshenia.Size = New System.Drawing.Size(656, 352)
        Me.TabRazreshenia.TabIndex = 3
        Me.TabRazreshenia.Text = "4. Информация о разрешениях"
        '
        'cmbNameVALK4
        '
        Me.cmbNameVALK4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK4.Location = New System.Drawing.Point(345, 5)
        Me.cmbNameVALK4.Name = "cmbNameVALK4"
        Me.cmbNameVALK4.Size = New System.Drawing.Size(303, 21)
        Me.cmbNameVALK4.TabIndex = 1
        Me.cmbNameVALK4.TabStop = False
        '
        'cmbVALK4
        '
        Me.cmbVALK4.Location = New System.Drawing.Point(263, 5)
        Me.cmbVALK4.MaxLength = 3
        Me.cmbVALK4.Name = "cmbVALK4"
        Me.cmbVALK4.Size = New System.Drawing.Size(76, 21)
        Me.cmbVALK4.TabIndex = 0
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Location = New System.Drawing.Point(8, 5)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(249, 20)
        Me.Label69.TabIndex = 15
        Me.Label69.Text = "Код валюты цены "
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEdit.Location = New System.Drawing.Point(614, 165)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnEdit.TabIndex = 7
        Me.TTKodUsl.SetToolTip(Me.btnEdit, "Изменить")
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAdd.Location = New System.Drawing.Point(614, 136)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnAdd.TabIndex = 6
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
        Me.gridRAZRESH.Location = New System.Drawing.Point(8, 136)
        Me.gridRAZRESH.Name = "gridRAZRESH"
        Me.gridRAZRESH.ReadOnly = True
        Me.gridRAZRESH.Size = New System.Drawing.Size(600, 232)
        Me.gridRAZRESH.TabIndex = 8
        '
        'tbDEND
        '
        Me.tbDEND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDEND.Location = New System.Drawing.Point(263, 105)
        Me.tbDEND.MaxLength = 10
        Me.tbDEND.Name = "tbDEND"
        Me.tbDEND.Size = New System.Drawing.Size(383, 20)
        Me.tbDEND.TabIndex = 5
        '
        'tbSUM_RAZR
        '
        Me.tbSUM_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_RAZR.Location = New System.Drawing.Point(263, 80)
        Me.tbSUM_RAZR.MaxLength = 20
        Me.tbSUM_RAZR.Name = "tbSUM_RAZR"
        Me.tbSUM_RAZR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbSUM_RAZR.Size = New System.Drawing.Size(383, 20)
        Me.tbSUM_RAZR.TabIndex = 4
        '
        'tbD_RAZR
        '
        Me.tbD_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_RAZR.Location = New System.Drawing.Point(263, 55)
        Me.tbD_RAZR.MaxLength = 10
        Me.tbD_RAZR.Name = "tbD_RAZR"
        Me.tbD_RAZR.Size = New System.Drawing.Size(383, 20)
        Me.tbD_RAZR.TabIndex = 3
        '
        'tbN_RAZR
        '
        Me.tbN_RAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_RAZR.Location = New System.Drawing.Point(263, 30)
        Me.tbN_RAZR.MaxLength = 100
        Me.tbN_RAZR.Name = "tbN_RAZR"
        Me.tbN_RAZR.Size = New System.Drawing.Size(383, 20)
        Me.tbN_RAZR.TabIndex = 2
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(8, 105)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(249, 20)
        Me.Label48.TabIndex = 3
        Me.Label48.Text = "Срок окончания действия разрешения"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Location = New System.Drawing.Point(8, 80)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(249, 20)
        Me.Label47.TabIndex = 2
        Me.Label47.Text = "Сумма"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Location = New System.Drawing.Point(8, 55)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(249, 20)
        Me.Label46.TabIndex = 1
        Me.Label46.Text = "Дата"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(8, 30)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(249, 20)
        Me.Label45.TabIndex = 0
        Me.Label45.Text = "Номер"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDel
        '
        Me.btnDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDel.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDel.Location = New System.Drawing.Point(614, 194)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(32, 23)
        Me.btnDel.TabIndex = 8
        Me.TTKodUsl.SetToolTip(Me.btnDel, "Удалить")
        '
        'TabDopInformation
        '
        Me.TabDopInformation.AutoScroll = True
        Me.TabDopInformation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabDopInformation.Controls.Add(Me.tbD_SIGN_PEREOF)
        Me.TabDopInformation.Controls.Add(Me.Label59)
        Me.TabDopInformation.Controls.Add(Me.BtnPS_MOD)
        Me.TabDopInformation.Controls.Add(Me.tbD_PRED_PEREOF)
        Me.TabDopInformation.Controls.Add(Me.Label55)
        Me.TabDopInformation.Controls.Add(Me.lbN_PS_MOD)
        Me.TabDopInformation.Controls.Add(Me.GroupBox8)
        Me.TabDopInformation.Controls.Add(Me.tbD_PS_MOD)
        Me.TabDopInformation.Controls.Add(Me.Label23)
        Me.TabDopInformation.Controls.Add(Me.tbN_PS_MOD)
        Me.TabDopInformation.Controls.Add(Me.Label22)
        Me.TabDopInformation.Controls.Add(Me.GroupBox4)
        Me.TabDopInformation.Controls.Add(Me.GroupBox3)
        Me.TabDopInformation.Location = New System.Drawing.Point(4, 64)
        Me.TabDopInformation.Name = "TabDopInformation"
        Me.TabDopInformation.Size = New System.Drawing.Size(656, 352)
        Me.TabDopInformation.TabIndex = 4
        Me.TabDopInformation.Text = "5. Справочная информация"
        '
        'tbD_SIGN_PEREOF
        '
        Me.tbD_SIGN_PEREOF.Location = New System.Drawing.Point(504, 231)
        Me.tbD_SIGN_PEREOF.MaxLength = 10
        Me.tbD_SIGN_PEREOF.Name = "tbD_SIGN_PEREOF"
        Me.tbD_SIGN_PEREOF.ReadOnly = True
        Me.tbD_SIGN_PEREOF.Size = New System.Drawing.Size(128, 20)
        Me.tbD_SIGN_PEREOF.TabIndex = 38
        Me.tbD_SIGN_PEREOF.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(16, 231)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(482, 20)
        Me.Label59.TabIndex = 37
        Me.Label59.Text = "Дата подписания документа-основания для переоформления паспорта сделки"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnPS_MOD
        '
        Me.BtnPS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnPS_MOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnPS_MOD.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.BtnPS_MOD.Location = New System.Drawing.Point(16, 282)
        Me.BtnPS_MOD.Name = "BtnPS_MOD"
        Me.BtnPS_MOD.Size = New System.Drawing.Size(617, 21)
        Me.BtnPS_MOD.TabIndex = 14
        Me.BtnPS_MOD.Text = "Переоформления паспорта сделки"
        '
        'tbD_PRED_PEREOF
        '
        Me.tbD_PRED_PEREOF.Location = New System.Drawing.Point(504, 256)
        Me.tbD_PRED_PEREOF.MaxLength = 10
        Me.tbD_PRED_PEREOF.Name = "tbD_PRED_PEREOF"
        Me.tbD_PRED_PEREOF.ReadOnly = True
        Me.tbD_PRED_PEREOF.Size = New System.Drawing.Size(128, 20)
        Me.tbD_PRED_PEREOF.TabIndex = 11
        Me.tbD_PRED_PEREOF.TabStop = False
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.Location = New System.Drawing.Point(16, 256)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(482, 20)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "Дата представления документов для переоформления паспорта сделки"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbN_PS_MOD
        '
        Me.lbN_PS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbN_PS_MOD.Location = New System.Drawing.Point(451, 178)
        Me.lbN_PS_MOD.Name = "lbN_PS_MOD"
        Me.lbN_PS_MOD.Size = New System.Drawing.Size(181, 20)
        Me.lbN_PS_MOD.TabIndex = 9
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.tbPRIM)
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 304)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(632, 43)
        Me.GroupBox8.TabIndex = 12
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Особые отметки банка"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 17)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(616, 20)
        Me.tbPRIM.TabIndex = 13
        '
        'tbD_PS_MOD
        '
        Me.tbD_PS_MOD.Location = New System.Drawing.Point(365, 205)
        Me.tbD_PS_MOD.MaxLength = 10
        Me.tbD_PS_MOD.Name = "tbD_PS_MOD"
        Me.tbD_PS_MOD.ReadOnly = True
        Me.tbD_PS_MOD.Size = New System.Drawing.Size(123, 20)
        Me.tbD_PS_MOD.TabIndex = 10
        Me.tbD_PS_MOD.TabStop = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Location = New System.Drawing.Point(16, 205)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(343, 20)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Дата переоформления паспорта сделки"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_MOD
        '
        Me.tbN_PS_MOD.Location = New System.Drawing.Point(365, 180)
        Me.tbN_PS_MOD.MaxLength = 3
        Me.tbN_PS_MOD.Name = "tbN_PS_MOD"
        Me.tbN_PS_MOD.ReadOnly = True
        Me.tbN_PS_MOD.Size = New System.Drawing.Size(80, 20)
        Me.tbN_PS_MOD.TabIndex = 9
        Me.tbN_PS_MOD.TabStop = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Location = New System.Drawing.Point(16, 180)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(343, 20)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Номер переоформления паспорта сделки"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.tbSALDO_VALK)
        Me.GroupBox4.Controls.Add(Me.cmbSALDO_VALK)
        Me.GroupBox4.Controls.Add(Me.tbSALDO_SUMK_DR)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.tbD_CLOSE_DR)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.tbN_PS_DR)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 45)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(632, 130)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Сведения о паспорте сделки,  ранее оформленном в другом уполномоченном банке"
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(8, 17)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(343, 20)
        Me.Label58.TabIndex = 11
        Me.Label58.Text = "Номер паспорта сделки"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSALDO_VALK
        '
        Me.tbSALDO_VALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSALDO_VALK.Location = New System.Drawing.Point(419, 66)
        Me.tbSALDO_VALK.Name = "tbSALDO_VALK"
        Me.tbSALDO_VALK.ReadOnly = True
        Me.tbSALDO_VALK.Size = New System.Drawing.Size(205, 20)
        Me.tbSALDO_VALK.TabIndex = 7
        Me.tbSALDO_VALK.TabStop = False
        '
        'cmbSALDO_VALK
        '
        Me.cmbSALDO_VALK.Enabled = False
        Me.cmbSALDO_VALK.Location = New System.Drawing.Point(357, 66)
        Me.cmbSALDO_VALK.MaxLength = 3
        Me.cmbSALDO_VALK.Name = "cmbSALDO_VALK"
        Me.cmbSALDO_VALK.Size = New System.Drawing.Size(56, 21)
        Me.cmbSALDO_VALK.Sorted = True
        Me.cmbSALDO_VALK.TabIndex = 6
        '
        'tbSALDO_SUMK_DR
        '
        Me.tbSALDO_SUMK_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSALDO_SUMK_DR.Enabled = False
        Me.tbSALDO_SUMK_DR.Location = New System.Drawing.Point(357, 104)
        Me.tbSALDO_SUMK_DR.MaxLength = 20
        Me.tbSALDO_SUMK_DR.Name = "tbSALDO_SUMK_DR"
        Me.tbSALDO_SUMK_DR.Size = New System.Drawing.Size(267, 20)
        Me.tbSALDO_SUMK_DR.TabIndex = 8
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(8, 66)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(343, 32)
        Me.Label57.TabIndex = 10
        Me.Label57.Text = "Код валюты сальдо расчетов на момент закрытия паспорта сделки"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 104)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(343, 20)
        Me.Label56.TabIndex = 9
        Me.Label56.Text = "Сальдо расчетов на момент закрытия паспорта сделки"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CLOSE_DR
        '
        Me.tbD_CLOSE_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_CLOSE_DR.Enabled = False
        Me.tbD_CLOSE_DR.Location = New System.Drawing.Point(357, 42)
        Me.tbD_CLOSE_DR.MaxLength = 10
        Me.tbD_CLOSE_DR.Name = "tbD_CLOSE_DR"
        Me.tbD_CLOSE_DR.Size = New System.Drawing.Size(267, 20)
        Me.tbD_CLOSE_DR.TabIndex = 5
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(8, 42)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(343, 20)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "Дата закрытия паспорта сделки"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_DR.Location = New System.Drawing.Point(357, 17)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.Size = New System.Drawing.Size(267, 20)
        Me.tbN_PS_DR.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbN_PS_OLD)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(640, 45)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Номер паспорта сделки, оформленного до 18 июня 2004 года"
        '
        'tbN_PS_OLD
        '
        Me.tbN_PS_OLD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_OLD.Location = New System.Drawing.Point(8, 17)
        Me.tbN_PS_OLD.MaxLength = 100
        Me.tbN_PS_OLD.Name = "tbN_PS_OLD"
        Me.tbN_PS_OLD.Size = New System.Drawing.Size(624, 20)
        Me.tbN_PS_OLD.TabIndex = 3
        '
        'TabSpecInfo
        '
        Me.TabSpecInfo.AutoScroll = True
        Me.TabSpecInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSpecInfo.Controls.Add(Me.LbForFocus)
        Me.TabSpecInfo.Controls.Add(Me.cmbF1_R62_SROK)
        Me.TabSpecInfo.Controls.Add(Me.tbF1_R63_D_LIST2)
        Me.TabSpecInfo.Controls.Add(Me.Label49)
        Me.TabSpecInfo.Controls.Add(Me.Label43)
        Me.TabSpecInfo.Controls.Add(Me.tbF1_R61_USL)
        Me.TabSpecInfo.Controls.Add(Me.Label51)
        Me.TabSpecInfo.Location = New System.Drawing.Point(4, 64)
        Me.TabSpecInfo.Name = "TabSpecInfo"
        Me.TabSpecInfo.Size = New System.Drawing.Size(656, 352)
        Me.TabSpecInfo.TabIndex = 7
        Me.TabSpecInfo.Text = "6. Специальные сведения о контракте"
        '
        'LbForFocus
        '
        Me.LbForFocus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbForFocus.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus.Location = New System.Drawing.Point(504, 333)
        Me.LbForFocus.Name = "LbForFocus"
        Me.LbForFocus.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus.TabIndex = 7
        '
        'cmbF1_R62_SROK
        '
        Me.cmbF1_R62_SROK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbF1_R62_SROK.Location = New System.Drawing.Point(552, 269)
        Me.cmbF1_R62_SROK.MaxLength = 4
        Me.cmbF1_R62_SROK.Name = "cmbF1_R62_SROK"
        Me.cmbF1_R62_SROK.Size = New System.Drawing.Size(96, 21)
        Me.cmbF1_R62_SROK.TabIndex = 19
        '
        'tbF1_R63_D_LIST2
        '
        Me.tbF1_R63_D_LIST2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF1_R63_D_LIST2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF1_R63_D_LIST2.Location = New System.Drawing.Point(496, 301)
        Me.tbF1_R63_D_LIST2.MaxLength = 10
        Me.tbF1_R63_D_LIST2.Name = "tbF1_R63_D_LIST2"
        Me.tbF1_R63_D_LIST2.Size = New System.Drawing.Size(152, 20)
        Me.tbF1_R63_D_LIST2.TabIndex = 7
        '
        'Label49
        '
        Me.Label49.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.Location = New System.Drawing.Point(8, 301)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(480, 20)
        Me.Label49.TabIndex = 18
        Me.Label49.Text = "6.3. Дата оформления листа 2 : "
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Location = New System.Drawing.Point(8, 213)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(640, 80)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = resources.GetString("Label43.Text")
        '
        'tbF1_R61_USL
        '
        Me.tbF1_R61_USL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF1_R61_USL.Location = New System.Drawing.Point(8, 32)
        Me.tbF1_R61_USL.MaxLength = 3000
        Me.tbF1_R61_USL.Multiline = True
        Me.tbF1_R61_USL.Name = "tbF1_R61_USL"
        Me.tbF1_R61_USL.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbF1_R61_USL.Size = New System.Drawing.Size(640, 173)
        Me.tbF1_R61_USL.TabIndex = 5
        '
        'Label51
        '
        Me.Label51.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Location = New System.Drawing.Point(8, 5)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(640, 20)
        Me.Label51.TabIndex = 4
        Me.Label51.Text = "6.1. Условия о сроках и порядке расчетов по контракту : "
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabInfClosePs
        '
        Me.TabInfClosePs.AutoScroll = True
        Me.TabInfClosePs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabInfClosePs.Controls.Add(Me.cmbO_CLOSE)
        Me.TabInfClosePs.Controls.Add(Me.tbD_CLOSE)
        Me.TabInfClosePs.Controls.Add(Me.Label25)
        Me.TabInfClosePs.Controls.Add(Me.Label24)
        Me.TabInfClosePs.Location = New System.Drawing.Point(4, 64)
        Me.TabInfClosePs.Name = "TabInfClosePs"
        Me.TabInfClosePs.Size = New System.Drawing.Size(656, 352)
        Me.TabInfClosePs.TabIndex = 5
        Me.TabInfClosePs.Text = "Информация о закрытии ПС"
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(8, 56)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(640, 21)
        Me.cmbO_CLOSE.TabIndex = 1
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_CLOSE.Location = New System.Drawing.Point(392, 5)
        Me.tbD_CLOSE.MaxLength = 10
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(256, 20)
        Me.tbD_CLOSE.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Location = New System.Drawing.Point(8, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(640, 20)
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
        Me.TabPodpisi.AutoScroll = True
        Me.TabPodpisi.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPodpisi.Controls.Add(Me.GroupBox7)
        Me.TabPodpisi.Controls.Add(Me.GroupBox6)
        Me.TabPodpisi.Controls.Add(Me.GroupBox5)
        Me.TabPodpisi.Location = New System.Drawing.Point(4, 64)
        Me.TabPodpisi.Name = "TabPodpisi"
        Me.TabPodpisi.Size = New System.Drawing.Size(656, 352)
        Me.TabPodpisi.TabIndex = 6
        Me.TabPodpisi.Text = "Подписи уполномоченных лиц"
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
        Me.GroupBox7.Location = New System.Drawing.Point(8, 198)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(640, 95)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(104, 40)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(528, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatePodpisiR2.Location = New System.Drawing.Point(104, 65)
        Me.tbDatePodpisiR2.MaxLength = 10
        Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
        Me.tbDatePodpisiR2.Size = New System.Drawing.Size(97, 20)
        Me.tbDatePodpisiR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(104, 15)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(528, 20)
        Me.tbDOLUpolnomR2.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 65)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 20)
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
        Me.Label32.Size = New System.Drawing.Size(88, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 20)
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
        Me.GroupBox6.Location = New System.Drawing.Point(8, 100)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(640, 95)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(104, 15)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(528, 20)
        Me.tbDOLUpolnomR1.TabIndex = 3
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(104, 40)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(528, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(104, 65)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(97, 20)
        Me.tbDatePodpisiR1.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 65)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Дата"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 40)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 20)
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
        Me.Label29.Size = New System.Drawing.Size(88, 20)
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
        Me.GroupBox5.Size = New System.Drawing.Size(640, 95)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(104, 15)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(528, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(104, 40)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(528, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(104, 65)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(97, 20)
        Me.tbDatePodpisiB.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 65)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Дата"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 20)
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
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbExit
        '
        Me.cmbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmbExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbExit.Location = New System.Drawing.Point(566, 524)
        Me.cmbExit.Name = "cmbExit"
        Me.cmbExit.Size = New System.Drawing.Size(93, 23)
        Me.cmbExit.TabIndex = 46
        Me.cmbExit.Text = "Закрыть"
        '
        'cmbSave
        '
        Me.cmbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbSave.Location = New System.Drawing.Point(20, 524)
        Me.cmbSave.Name = "cmbSave"
        Me.cmbSave.Size = New System.Drawing.Size(93, 23)
        Me.cmbSave.TabIndex = 43
        Me.cmbSave.Text = "Сохранить"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbKodContract)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(664, 48)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Код вида контракта"
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(8, 16)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(648, 21)
        Me.cmbKodContract.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(168, 24)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Паспорт сделки от"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(320, 50)
        Me.tbN_PS.MaxLength = 8
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(160, 20)
        Me.tbN_PS.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(480, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 24)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "/"
        '
        'tbRegN1
        '
        Me.tbRegN1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN1.Location = New System.Drawing.Point(496, 50)
        Me.tbRegN1.MaxLength = 4
        Me.tbRegN1.Name = "tbRegN1"
        Me.tbRegN1.ReadOnly = True
        Me.tbRegN1.Size = New System.Drawing.Size(40, 20)
        Me.tbRegN1.TabIndex = 3
        Me.tbRegN1.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Location = New System.Drawing.Point(536, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "/"
        '
        'tbRegN2
        '
        Me.tbRegN2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRegN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRegN2.Location = New System.Drawing.Point(552, 50)
        Me.tbRegN2.MaxLength = 4
        Me.tbRegN2.Name = "tbRegN2"
        Me.tbRegN2.ReadOnly = True
        Me.tbRegN2.Size = New System.Drawing.Size(40, 20)
        Me.tbRegN2.TabIndex = 4
        Me.tbRegN2.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(592, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 24)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "/"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(632, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 24)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "/"
        '
        'tbRezerv
        '
        Me.tbRezerv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRezerv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbRezerv.Location = New System.Drawing.Point(648, 50)
        Me.tbRezerv.Name = "tbRezerv"
        Me.tbRezerv.ReadOnly = True
        Me.tbRezerv.Size = New System.Drawing.Size(24, 20)
        Me.tbRezerv.TabIndex = 6
        Me.tbRezerv.TabStop = False
        Me.tbRezerv.Text = "0"
        '
        'tbKodContract
        '
        Me.tbKodContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKodContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKodContract.Location = New System.Drawing.Point(608, 50)
        Me.tbKodContract.Name = "tbKodContract"
        Me.tbKodContract.ReadOnly = True
        Me.tbKodContract.Size = New System.Drawing.Size(24, 20)
        Me.tbKodContract.TabIndex = 5
        Me.tbKodContract.TabStop = False
        '
        'tbD_PS
        '
        Me.tbD_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PS.Location = New System.Drawing.Point(184, 50)
        Me.tbD_PS.MaxLength = 10
        Me.tbD_PS.Name = "tbD_PS"
        Me.tbD_PS.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS.TabIndex = 1
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label50.Location = New System.Drawing.Point(286, 50)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label50.Size = New System.Drawing.Size(24, 24)
        Me.Label50.TabIndex = 37
        Me.Label50.Text = "№"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(132, 524)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(184, 23)
        Me.BtnAutor.TabIndex = 44
        Me.BtnAutor.Text = "Авторизовать"
        '
        'TTKodUsl
        '
        Me.TTKodUsl.AutoPopDelay = 15000
        Me.TTKodUsl.InitialDelay = 500
        Me.TTKodUsl.ReshowDelay = 100
        Me.TTKodUsl.ShowAlways = True
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label54.Location = New System.Drawing.Point(16, 75)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(464, 20)
        Me.Label54.TabIndex = 38
        Me.Label54.Text = "Дата представления документов для оформления ПС в банке"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED.Location = New System.Drawing.Point(496, 75)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(176, 20)
        Me.tbD_PRED.TabIndex = 7
        '
        'FrmPS_Contract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmbExit
        Me.ClientSize = New System.Drawing.Size(680, 550)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbD_PS)
        Me.Controls.Add(Me.tbKodContract)
        Me.Controls.Add(Me.tbRezerv)
        Me.Controls.Add(Me.tbRegN2)
        Me.Controls.Add(Me.tbRegN1)
        Me.Controls.Add(Me.tbN_PS)
        Me.Controls.Add(Me.Label54)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbSave)
        Me.Controls.Add(Me.cmbExit)
        Me.Controls.Add(Me.TabPS_Contract)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmPS_Contract"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "FrmPS_Contract"
        Me.TabPS_Contract.ResumeLayout(False)
        Me.TabResidentRekvizit.ResumeLayout(False)
        Me.TabResidentRekvizit.PerformLayout()
        Me.TabIn_PartnerRekvizit.ResumeLayout(False)
        Me.TabIn_PartnerRekvizit.PerformLayout()
        Me.GpbIN_PART.ResumeLayout(False)
        Me.GpbIN_PART.PerformLayout()
        Me.TabContractRekvizit.ResumeLayout(False)
        Me.TabContractRekvizit.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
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
        Me.TabSpecInfo.ResumeLayout(False)
        Me.TabSpecInfo.PerformLayout()
        Me.TabInfClosePs.ResumeLayout(False)
        Me.TabInfClosePs.PerformLayout()
        Me.TabPodpisi.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
