Partial Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm321P_ADD))
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.ToolTipVIDOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnClrDOP_V = New System.Windows.Forms.Button()
        Me.btnAddDOP_V = New System.Windows.Forms.Button()
        Me.tab321P = New System.Windows.Forms.TabControl()
        Me.TabNotVisible = New System.Windows.Forms.TabPage()
        Me.tabOPER_OSN = New System.Windows.Forms.TabPage()
        Me.tb321P = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbDOP_V = New System.Windows.Forms.TextBox()
        Me.chklbPRIZ6001 = New System.Windows.Forms.CheckedListBox()
        Me.cmbVO = New System.Windows.Forms.ComboBox()
        Me.gbDocForReference = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmbDocument = New System.Windows.Forms.ComboBox()
        Me.GridDoc = New System.Windows.Forms.DataGrid()
        Me.grbVioletion = New System.Windows.Forms.GroupBox()
        Me.chkPR_CON = New System.Windows.Forms.CheckBox()
        Me.tbNUMB_P = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tbSUM_RUB = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbDATE_DEF_OPER = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbNameVal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tbDATA = New System.Windows.Forms.TextBox()
        Me.cmbKVALW = New System.Windows.Forms.ComboBox()
        Me.tbSUM = New System.Windows.Forms.TextBox()
        Me.grbResident = New System.Windows.Forms.GroupBox()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResident = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmbTERROR = New System.Windows.Forms.ComboBox()
        Me.TabOPER_DOP = New System.Windows.Forms.TabPage()
        Me.cmbACC_B0 = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.tbDESCR = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.tbACC_COR_B0 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmbVP_0 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tbNUM_PAY_D = New System.Windows.Forms.TextBox()
        Me.tbDATE_PAY_DAY = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabIN_PART = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbBankKodCountry = New System.Windows.Forms.TextBox()
        Me.BankCountry = New System.Windows.Forms.TextBox()
        Me.btnFindInPartBank = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.tbSWIFT = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.tbBIK = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.cmbIN_PART_BANKS = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbTYPE_InPart = New System.Windows.Forms.TextBox()
        Me.tbOKATO_InPart = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtDGR = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.tbKIO_InPart = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TxtOKPO = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TxtOGRNIP = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TxtOffice = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TxtKorpus = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TxtHouse = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TxtStreet = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TxtPunkt = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TxtRegion = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.tbINN_InPart = New System.Windows.Forms.TextBox()
        Me.btnFindInPartner = New System.Windows.Forms.Button()
        Me.tbNameSTR_IN_PART = New System.Windows.Forms.TextBox()
        Me.tbKODS_IN_PART = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.cmbListInPartner = New System.Windows.Forms.ComboBox()
        Me.tabBANK = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tbINN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbBankRegNumber = New System.Windows.Forms.TextBox()
        Me.tbNAMEB_S = New System.Windows.Forms.TextBox()
        Me.tbBankName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbBankBIK = New System.Windows.Forms.TextBox()
        Me.tbOKATO = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tab321P.SuspendLayout()
        Me.tabOPER_OSN.SuspendLayout()
        Me.tb321P.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gbDocForReference.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbVioletion.SuspendLayout()
        Me.grbResident.SuspendLayout()
        Me.TabOPER_DOP.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabIN_PART.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.tabBANK.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(632, 562)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 22
        Me.BtnExit.Text = "Выход"
        '
        'BtnAdd
        '
        Me.BtnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(11, 562)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(93, 23)
        Me.BtnAdd.TabIndex = 21
        Me.BtnAdd.Text = "Добавить"
        '
        'ToolTipVIDOP
        '
        Me.ToolTipVIDOP.AutoPopDelay = 15000
        Me.ToolTipVIDOP.InitialDelay = 500
        Me.ToolTipVIDOP.ReshowDelay = 100
        '
        'BtnClrDOP_V
        '
        Me.BtnClrDOP_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDOP_V.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDOP_V.Location = New System.Drawing.Point(647, 72)
        Me.BtnClrDOP_V.Name = "BtnClrDOP_V"
        Me.BtnClrDOP_V.Size = New System.Drawing.Size(26, 22)
        Me.BtnClrDOP_V.TabIndex = 103
        Me.BtnClrDOP_V.TabStop = False
        Me.BtnClrDOP_V.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ToolTipVIDOP.SetToolTip(Me.BtnClrDOP_V, "Очистить дополнительные коды вида операции")
        '
        'btnAddDOP_V
        '
        Me.btnAddDOP_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDOP_V.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDOP_V.Location = New System.Drawing.Point(615, 72)
        Me.btnAddDOP_V.Name = "btnAddDOP_V"
        Me.btnAddDOP_V.Size = New System.Drawing.Size(26, 22)
        Me.btnAddDOP_V.TabIndex = 102
        Me.btnAddDOP_V.TabStop = False
        Me.ToolTipVIDOP.SetToolTip(Me.btnAddDOP_V, "Добавить дополнительный код вида операции")
        '
        'tab321P
        '
        Me.tab321P.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tab321P.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tab321P.Controls.Add(Me.TabNotVisible)
        Me.tab321P.Controls.Add(Me.tabOPER_OSN)
        Me.tab321P.Controls.Add(Me.TabOPER_DOP)
        Me.tab321P.Controls.Add(Me.TabIN_PART)
        Me.tab321P.Controls.Add(Me.tabBANK)
        Me.tab321P.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tab321P.HotTrack = True
        Me.tab321P.ImageList = Me.ImageList1
        Me.tab321P.ItemSize = New System.Drawing.Size(600, 20)
        Me.tab321P.Location = New System.Drawing.Point(8, 0)
        Me.tab321P.Multiline = True
        Me.tab321P.Name = "tab321P"
        Me.tab321P.SelectedIndex = 0
        Me.tab321P.ShowToolTips = True
        Me.tab321P.Size = New System.Drawing.Size(720, 554)
        Me.tab321P.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tab321P.TabIndex = 30
        Me.tab321P.TabStop = False
        '
        'TabNotVisible
        '
        Me.TabNotVisible.Location = New System.Drawing.Point(4, 70)
        Me.TabNotVisible.Name = "TabNotVisible"
        Me.TabNotVisible.Size = New System.Drawing.Size(712, 480)
        Me.TabNotVisible.TabIndex = 4
        Me.TabNotVisible.Text = "TabNull"
        '
        'tabOPER_OSN
        '
        Me.tabOPER_OSN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOPER_OSN.Controls.Add(Me.tb321P)
        Me.tabOPER_OSN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabOPER_OSN.ImageIndex = 0
        Me.tabOPER_OSN.Location = New System.Drawing.Point(4, 70)
        Me.tabOPER_OSN.Name = "tabOPER_OSN"
        Me.tabOPER_OSN.Size = New System.Drawing.Size(712, 480)
        Me.tabOPER_OSN.TabIndex = 0
        Me.tabOPER_OSN.Text = "1. Основные сведения об операции"
        Me.tabOPER_OSN.ToolTipText = "Сведения о нарушении"
        '
        'tb321P
        '
        Me.tb321P.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb321P.Controls.Add(Me.GroupBox1)
        Me.tb321P.Controls.Add(Me.gbDocForReference)
        Me.tb321P.Controls.Add(Me.grbVioletion)
        Me.tb321P.Controls.Add(Me.grbResident)
        Me.tb321P.Controls.Add(Me.Label22)
        Me.tb321P.Controls.Add(Me.cmbTERROR)
        Me.tb321P.Location = New System.Drawing.Point(8, 8)
        Me.tb321P.Name = "tb321P"
        Me.tb321P.Size = New System.Drawing.Size(694, 465)
        Me.tb321P.TabIndex = 0
        Me.tb321P.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BtnClrDOP_V)
        Me.GroupBox1.Controls.Add(Me.btnAddDOP_V)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.tbDOP_V)
        Me.GroupBox1.Controls.Add(Me.chklbPRIZ6001)
        Me.GroupBox1.Controls.Add(Me.cmbVO)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 303)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 153)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Коды вида операции"
        '
        'Label38
        '
        Me.Label38.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(296, 96)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(376, 28)
        Me.Label38.TabIndex = 101
        Me.Label38.Text = "(при необходимости указания нескольких кодов видов операций, коды указываются чер" & _
    "ез запятую)"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(296, 48)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(376, 20)
        Me.Label21.TabIndex = 100
        Me.Label21.Text = "Дополнительные коды вида операции"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOP_V
        '
        Me.tbDOP_V.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOP_V.Location = New System.Drawing.Point(296, 73)
        Me.tbDOP_V.MaxLength = 28
        Me.tbDOP_V.Name = "tbDOP_V"
        Me.tbDOP_V.ReadOnly = True
        Me.tbDOP_V.Size = New System.Drawing.Size(313, 20)
        Me.tbDOP_V.TabIndex = 18
        Me.tbDOP_V.TabStop = False
        '
        'chklbPRIZ6001
        '
        Me.chklbPRIZ6001.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chklbPRIZ6001.CheckOnClick = True
        Me.chklbPRIZ6001.HorizontalScrollbar = True
        Me.chklbPRIZ6001.Location = New System.Drawing.Point(8, 40)
        Me.chklbPRIZ6001.Name = "chklbPRIZ6001"
        Me.chklbPRIZ6001.Size = New System.Drawing.Size(280, 109)
        Me.chklbPRIZ6001.TabIndex = 17
        '
        'cmbVO
        '
        Me.cmbVO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVO.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVO.Location = New System.Drawing.Point(8, 16)
        Me.cmbVO.Name = "cmbVO"
        Me.cmbVO.Size = New System.Drawing.Size(664, 21)
        Me.cmbVO.TabIndex = 16
        '
        'gbDocForReference
        '
        Me.gbDocForReference.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDocForReference.Controls.Add(Me.Label16)
        Me.gbDocForReference.Controls.Add(Me.cmbDocument)
        Me.gbDocForReference.Controls.Add(Me.GridDoc)
        Me.gbDocForReference.Enabled = False
        Me.gbDocForReference.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDocForReference.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDocForReference.Location = New System.Drawing.Point(8, 54)
        Me.gbDocForReference.Name = "gbDocForReference"
        Me.gbDocForReference.Size = New System.Drawing.Size(680, 107)
        Me.gbDocForReference.TabIndex = 3
        Me.gbDocForReference.TabStop = False
        Me.gbDocForReference.Text = "Ссылка на первичный документ"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(160, 21)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Тип документа"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDocument
        '
        Me.cmbDocument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDocument.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDocument.Location = New System.Drawing.Point(176, 16)
        Me.cmbDocument.MaxLength = 300
        Me.cmbDocument.Name = "cmbDocument"
        Me.cmbDocument.Size = New System.Drawing.Size(496, 21)
        Me.cmbDocument.TabIndex = 4
        '
        'GridDoc
        '
        Me.GridDoc.AlternatingBackColor = System.Drawing.Color.Silver
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackColor = System.Drawing.Color.White
        Me.GridDoc.CaptionBackColor = System.Drawing.Color.Navy
        Me.GridDoc.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.CaptionForeColor = System.Drawing.Color.White
        Me.GridDoc.CaptionVisible = False
        Me.GridDoc.DataMember = ""
        Me.GridDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.GridDoc.ForeColor = System.Drawing.Color.Black
        Me.GridDoc.GridLineColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderBackColor = System.Drawing.Color.Silver
        Me.GridDoc.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GridDoc.HeaderForeColor = System.Drawing.Color.Black
        Me.GridDoc.LinkColor = System.Drawing.Color.Maroon
        Me.GridDoc.Location = New System.Drawing.Point(8, 40)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ParentRowsBackColor = System.Drawing.Color.Silver
        Me.GridDoc.ParentRowsForeColor = System.Drawing.Color.Black
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.SelectionBackColor = System.Drawing.Color.Maroon
        Me.GridDoc.SelectionForeColor = System.Drawing.Color.White
        Me.GridDoc.Size = New System.Drawing.Size(664, 62)
        Me.GridDoc.TabIndex = 5
        Me.GridDoc.TabStop = False
        '
        'grbVioletion
        '
        Me.grbVioletion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbVioletion.Controls.Add(Me.chkPR_CON)
        Me.grbVioletion.Controls.Add(Me.tbNUMB_P)
        Me.grbVioletion.Controls.Add(Me.Label2)
        Me.grbVioletion.Controls.Add(Me.cmbDIRECTION)
        Me.grbVioletion.Controls.Add(Me.Label25)
        Me.grbVioletion.Controls.Add(Me.tbSUM_RUB)
        Me.grbVioletion.Controls.Add(Me.Label19)
        Me.grbVioletion.Controls.Add(Me.tbDATE_DEF_OPER)
        Me.grbVioletion.Controls.Add(Me.Label18)
        Me.grbVioletion.Controls.Add(Me.tbNameVal)
        Me.grbVioletion.Controls.Add(Me.Label8)
        Me.grbVioletion.Controls.Add(Me.Label9)
        Me.grbVioletion.Controls.Add(Me.Label10)
        Me.grbVioletion.Controls.Add(Me.tbDATA)
        Me.grbVioletion.Controls.Add(Me.cmbKVALW)
        Me.grbVioletion.Controls.Add(Me.tbSUM)
        Me.grbVioletion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbVioletion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbVioletion.Location = New System.Drawing.Point(8, 162)
        Me.grbVioletion.Name = "grbVioletion"
        Me.grbVioletion.Size = New System.Drawing.Size(680, 112)
        Me.grbVioletion.TabIndex = 6
        Me.grbVioletion.TabStop = False
        '
        'chkPR_CON
        '
        Me.chkPR_CON.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPR_CON.AutoSize = True
        Me.chkPR_CON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_CON.Location = New System.Drawing.Point(494, 62)
        Me.chkPR_CON.Name = "chkPR_CON"
        Me.chkPR_CON.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPR_CON.Size = New System.Drawing.Size(178, 17)
        Me.chkPR_CON.TabIndex = 12
        Me.chkPR_CON.Text = "Конверсионная операция"
        '
        'tbNUMB_P
        '
        Me.tbNUMB_P.Location = New System.Drawing.Point(176, 10)
        Me.tbNUMB_P.MaxLength = 6
        Me.tbNUMB_P.Name = "tbNUMB_P"
        Me.tbNUMB_P.Size = New System.Drawing.Size(140, 20)
        Me.tbNUMB_P.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.TabIndex = 101
        Me.Label2.Text = "Номер п/п сведений"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Enabled = False
        Me.cmbDIRECTION.Items.AddRange(New Object() {"", "1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbDIRECTION.Location = New System.Drawing.Point(494, 10)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(178, 21)
        Me.cmbDIRECTION.TabIndex = 7
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(322, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(166, 21)
        Me.Label25.TabIndex = 100
        Me.Label25.Text = "Направление платежа"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUM_RUB
        '
        Me.tbSUM_RUB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_RUB.Location = New System.Drawing.Point(494, 85)
        Me.tbSUM_RUB.MaxLength = 19
        Me.tbSUM_RUB.Name = "tbSUM_RUB"
        Me.tbSUM_RUB.Size = New System.Drawing.Size(178, 20)
        Me.tbSUM_RUB.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(322, 85)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(166, 20)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "Сумма операции в рублях"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATE_DEF_OPER
        '
        Me.tbDATE_DEF_OPER.Location = New System.Drawing.Point(494, 35)
        Me.tbDATE_DEF_OPER.MaxLength = 10
        Me.tbDATE_DEF_OPER.Name = "tbDATE_DEF_OPER"
        Me.tbDATE_DEF_OPER.Size = New System.Drawing.Size(178, 20)
        Me.tbDATE_DEF_OPER.TabIndex = 9
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(322, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(166, 20)
        Me.Label18.TabIndex = 97
        Me.Label18.Text = "Дата выявления операции"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameVal
        '
        Me.tbNameVal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameVal.Enabled = False
        Me.tbNameVal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbNameVal.Location = New System.Drawing.Point(255, 60)
        Me.tbNameVal.Name = "tbNameVal"
        Me.tbNameVal.Size = New System.Drawing.Size(233, 20)
        Me.tbNameVal.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 20)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Дата операции"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 20)
        Me.Label9.TabIndex = 93
        Me.Label9.Text = "Код валюты"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 20)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "Сумма операции"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDATA
        '
        Me.tbDATA.Location = New System.Drawing.Point(176, 35)
        Me.tbDATA.MaxLength = 10
        Me.tbDATA.Name = "tbDATA"
        Me.tbDATA.Size = New System.Drawing.Size(140, 20)
        Me.tbDATA.TabIndex = 8
        '
        'cmbKVALW
        '
        Me.cmbKVALW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKVALW.Location = New System.Drawing.Point(176, 60)
        Me.cmbKVALW.MaxLength = 3
        Me.cmbKVALW.Name = "cmbKVALW"
        Me.cmbKVALW.Size = New System.Drawing.Size(72, 21)
        Me.cmbKVALW.TabIndex = 10
        '
        'tbSUM
        '
        Me.tbSUM.Location = New System.Drawing.Point(176, 85)
        Me.tbSUM.MaxLength = 19
        Me.tbSUM.Name = "tbSUM"
        Me.tbSUM.Size = New System.Drawing.Size(140, 20)
        Me.tbSUM.TabIndex = 13
        '
        'grbResident
        '
        Me.grbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbResident.Controls.Add(Me.btnFindResident)
        Me.grbResident.Controls.Add(Me.cmbResident)
        Me.grbResident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbResident.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbResident.Location = New System.Drawing.Point(8, 8)
        Me.grbResident.Name = "grbResident"
        Me.grbResident.Size = New System.Drawing.Size(680, 43)
        Me.grbResident.TabIndex = 0
        Me.grbResident.TabStop = False
        Me.grbResident.Text = "Клиент Банка"
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(646, 13)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'cmbResident
        '
        Me.cmbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResident.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResident.Location = New System.Drawing.Point(8, 14)
        Me.cmbResident.MaxLength = 300
        Me.cmbResident.Name = "cmbResident"
        Me.cmbResident.Size = New System.Drawing.Size(632, 21)
        Me.cmbResident.TabIndex = 1
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(16, 282)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(317, 21)
        Me.Label22.TabIndex = 102
        Me.Label22.Text = "Операция связана с финансированием терроризма"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTERROR
        '
        Me.cmbTERROR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTERROR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTERROR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTERROR.Location = New System.Drawing.Point(339, 282)
        Me.cmbTERROR.Name = "cmbTERROR"
        Me.cmbTERROR.Size = New System.Drawing.Size(340, 21)
        Me.cmbTERROR.TabIndex = 15
        '
        'TabOPER_DOP
        '
        Me.TabOPER_DOP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabOPER_DOP.Controls.Add(Me.cmbACC_B0)
        Me.TabOPER_DOP.Controls.Add(Me.Label39)
        Me.TabOPER_DOP.Controls.Add(Me.GroupBox4)
        Me.TabOPER_DOP.Controls.Add(Me.GroupBox3)
        Me.TabOPER_DOP.Controls.Add(Me.tbACC_COR_B0)
        Me.TabOPER_DOP.Controls.Add(Me.Label34)
        Me.TabOPER_DOP.Controls.Add(Me.cmbVP_0)
        Me.TabOPER_DOP.Controls.Add(Me.Label33)
        Me.TabOPER_DOP.Controls.Add(Me.tbNUM_PAY_D)
        Me.TabOPER_DOP.Controls.Add(Me.tbDATE_PAY_DAY)
        Me.TabOPER_DOP.Controls.Add(Me.Label29)
        Me.TabOPER_DOP.Controls.Add(Me.Label26)
        Me.TabOPER_DOP.ImageIndex = 3
        Me.TabOPER_DOP.Location = New System.Drawing.Point(4, 70)
        Me.TabOPER_DOP.Name = "TabOPER_DOP"
        Me.TabOPER_DOP.Size = New System.Drawing.Size(712, 480)
        Me.TabOPER_DOP.TabIndex = 5
        Me.TabOPER_DOP.Text = "2. Дополнительные сведения об операции"
        Me.TabOPER_DOP.ToolTipText = "Дополнительные сведения об операции"
        '
        'cmbACC_B0
        '
        Me.cmbACC_B0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbACC_B0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbACC_B0.Location = New System.Drawing.Point(304, 81)
        Me.cmbACC_B0.MaxLength = 34
        Me.cmbACC_B0.Name = "cmbACC_B0"
        Me.cmbACC_B0.Size = New System.Drawing.Size(392, 21)
        Me.cmbACC_B0.TabIndex = 4
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(8, 81)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(290, 21)
        Me.Label39.TabIndex = 107
        Me.Label39.Text = "Номер счёта Клиента Банка"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label37)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.tbDESCR)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(688, 200)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Дополнительная информация"
        '
        'Label37
        '
        Me.Label37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(8, 177)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(640, 20)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "- при удалении и коррекции записи, указывается причина удаления, замены записи)"
        '
        'Label36
        '
        Me.Label36.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(8, 150)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(656, 28)
        Me.Label36.TabIndex = 8
        Me.Label36.Text = "- для операции с кодом группы - 60, - текстовое описание критерия, на основании " & _
    "которого операция отнесена к разряду                             подозрительных"
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(8, 134)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(656, 20)
        Me.Label35.TabIndex = 7
        Me.Label35.Text = "(- для операции, подлежащей обязательному контролю, - информация, раскрывающая с" & _
    "уть проводимой операции"
        '
        'tbDESCR
        '
        Me.tbDESCR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDESCR.Location = New System.Drawing.Point(8, 16)
        Me.tbDESCR.MaxLength = 508
        Me.tbDESCR.Multiline = True
        Me.tbDESCR.Name = "tbDESCR"
        Me.tbDESCR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbDESCR.Size = New System.Drawing.Size(672, 112)
        Me.tbDESCR.TabIndex = 9
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbPRIM)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(688, 112)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Назначение платежа, основание проведения операции (из расчетоного документа)"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 16)
        Me.tbPRIM.MaxLength = 508
        Me.tbPRIM.Multiline = True
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbPRIM.Size = New System.Drawing.Size(672, 88)
        Me.tbPRIM.TabIndex = 7
        '
        'tbACC_COR_B0
        '
        Me.tbACC_COR_B0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbACC_COR_B0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbACC_COR_B0.Location = New System.Drawing.Point(304, 106)
        Me.tbACC_COR_B0.MaxLength = 34
        Me.tbACC_COR_B0.Name = "tbACC_COR_B0"
        Me.tbACC_COR_B0.Size = New System.Drawing.Size(392, 20)
        Me.tbACC_COR_B0.TabIndex = 5
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 106)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(290, 32)
        Me.Label34.TabIndex = 106
        Me.Label34.Text = "Номер корреспондентского счёта, используемого при проведении операции"
        '
        'cmbVP_0
        '
        Me.cmbVP_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVP_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVP_0.Enabled = False
        Me.cmbVP_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVP_0.Location = New System.Drawing.Point(304, 56)
        Me.cmbVP_0.Name = "cmbVP_0"
        Me.cmbVP_0.Size = New System.Drawing.Size(392, 21)
        Me.cmbVP_0.TabIndex = 3
        Me.cmbVP_0.Visible = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 56)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(290, 21)
        Me.Label33.TabIndex = 104
        Me.Label33.Text = "Признак идентификации выгодоприобретателя"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Visible = False
        '
        'tbNUM_PAY_D
        '
        Me.tbNUM_PAY_D.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNUM_PAY_D.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNUM_PAY_D.Location = New System.Drawing.Point(304, 32)
        Me.tbNUM_PAY_D.MaxLength = 12
        Me.tbNUM_PAY_D.Name = "tbNUM_PAY_D"
        Me.tbNUM_PAY_D.Size = New System.Drawing.Size(144, 20)
        Me.tbNUM_PAY_D.TabIndex = 2
        '
        'tbDATE_PAY_DAY
        '
        Me.tbDATE_PAY_DAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_PAY_DAY.Location = New System.Drawing.Point(304, 8)
        Me.tbDATE_PAY_DAY.MaxLength = 10
        Me.tbDATE_PAY_DAY.Name = "tbDATE_PAY_DAY"
        Me.tbDATE_PAY_DAY.Size = New System.Drawing.Size(144, 20)
        Me.tbDATE_PAY_DAY.TabIndex = 1
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 32)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(290, 20)
        Me.Label29.TabIndex = 101
        Me.Label29.Text = "Номер платежного поручения"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(290, 20)
        Me.Label26.TabIndex = 100
        Me.Label26.Text = "Дата платежного поручения"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabIN_PART
        '
        Me.TabIN_PART.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabIN_PART.Controls.Add(Me.GroupBox6)
        Me.TabIN_PART.Controls.Add(Me.GroupBox5)
        Me.TabIN_PART.ImageIndex = 4
        Me.TabIN_PART.Location = New System.Drawing.Point(4, 70)
        Me.TabIN_PART.Name = "TabIN_PART"
        Me.TabIN_PART.Size = New System.Drawing.Size(712, 480)
        Me.TabIN_PART.TabIndex = 6
        Me.TabIN_PART.Text = "3. Сведения о получателе платежа (при списании) или сведения о  плательщике (при " & _
    "зачислении)"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbBankKodCountry)
        Me.GroupBox6.Controls.Add(Me.BankCountry)
        Me.GroupBox6.Controls.Add(Me.btnFindInPartBank)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.Label56)
        Me.GroupBox6.Controls.Add(Me.tbSWIFT)
        Me.GroupBox6.Controls.Add(Me.Label58)
        Me.GroupBox6.Controls.Add(Me.tbBIK)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Controls.Add(Me.cmbIN_PART_BANKS)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 288)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(696, 152)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Сведения о банке получателя платежа (при списании) или сведения о банке плательщик" & _
    "а (при зачислении)"
        '
        'tbBankKodCountry
        '
        Me.tbBankKodCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbBankKodCountry.Location = New System.Drawing.Point(226, 108)
        Me.tbBankKodCountry.MaxLength = 0
        Me.tbBankKodCountry.Name = "tbBankKodCountry"
        Me.tbBankKodCountry.ReadOnly = True
        Me.tbBankKodCountry.Size = New System.Drawing.Size(67, 20)
        Me.tbBankKodCountry.TabIndex = 114
        Me.tbBankKodCountry.TabStop = False
        '
        'BankCountry
        '
        Me.BankCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BankCountry.Location = New System.Drawing.Point(296, 108)
        Me.BankCountry.MaxLength = 0
        Me.BankCountry.Name = "BankCountry"
        Me.BankCountry.ReadOnly = True
        Me.BankCountry.Size = New System.Drawing.Size(392, 20)
        Me.BankCountry.TabIndex = 105
        Me.BankCountry.TabStop = False
        '
        'btnFindInPartBank
        '
        Me.btnFindInPartBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindInPartBank.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindInPartBank.Location = New System.Drawing.Point(658, 19)
        Me.btnFindInPartBank.Name = "btnFindInPartBank"
        Me.btnFindInPartBank.Size = New System.Drawing.Size(30, 23)
        Me.btnFindInPartBank.TabIndex = 6
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(8, 20)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(212, 21)
        Me.Label42.TabIndex = 104
        Me.Label42.Text = "Наименование банка"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 108)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(212, 28)
        Me.Label56.TabIndex = 102
        Me.Label56.Text = "Код страны банка - получателя (отправителя) платежа"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSWIFT
        '
        Me.tbSWIFT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSWIFT.Location = New System.Drawing.Point(476, 70)
        Me.tbSWIFT.MaxLength = 0
        Me.tbSWIFT.Name = "tbSWIFT"
        Me.tbSWIFT.ReadOnly = True
        Me.tbSWIFT.Size = New System.Drawing.Size(212, 20)
        Me.tbSWIFT.TabIndex = 12
        Me.tbSWIFT.TabStop = False
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(8, 70)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(462, 32)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "Код банка по справочнику ""СВИФТ"" для банка-нерезидента, участника системы ""СВИФТ"""
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBIK
        '
        Me.tbBIK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBIK.Location = New System.Drawing.Point(476, 45)
        Me.tbBIK.MaxLength = 0
        Me.tbBIK.Name = "tbBIK"
        Me.tbBIK.ReadOnly = True
        Me.tbBIK.Size = New System.Drawing.Size(212, 20)
        Me.tbBIK.TabIndex = 11
        Me.tbBIK.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(8, 45)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(462, 20)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "Банковский идентификационный код (БИК),  для уполномоченных Банков"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbIN_PART_BANKS
        '
        Me.cmbIN_PART_BANKS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIN_PART_BANKS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIN_PART_BANKS.ItemHeight = 13
        Me.cmbIN_PART_BANKS.Location = New System.Drawing.Point(226, 20)
        Me.cmbIN_PART_BANKS.Name = "cmbIN_PART_BANKS"
        Me.cmbIN_PART_BANKS.Size = New System.Drawing.Size(425, 21)
        Me.cmbIN_PART_BANKS.TabIndex = 5
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbTYPE_InPart)
        Me.GroupBox5.Controls.Add(Me.tbOKATO_InPart)
        Me.GroupBox5.Controls.Add(Me.Label40)
        Me.GroupBox5.Controls.Add(Me.TxtDGR)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.tbKIO_InPart)
        Me.GroupBox5.Controls.Add(Me.Label53)
        Me.GroupBox5.Controls.Add(Me.Label45)
        Me.GroupBox5.Controls.Add(Me.TxtOKPO)
        Me.GroupBox5.Controls.Add(Me.Label46)
        Me.GroupBox5.Controls.Add(Me.Label47)
        Me.GroupBox5.Controls.Add(Me.TxtOGRNIP)
        Me.GroupBox5.Controls.Add(Me.Label48)
        Me.GroupBox5.Controls.Add(Me.TxtOffice)
        Me.GroupBox5.Controls.Add(Me.Label49)
        Me.GroupBox5.Controls.Add(Me.TxtKorpus)
        Me.GroupBox5.Controls.Add(Me.Label50)
        Me.GroupBox5.Controls.Add(Me.TxtHouse)
        Me.GroupBox5.Controls.Add(Me.Label51)
        Me.GroupBox5.Controls.Add(Me.TxtStreet)
        Me.GroupBox5.Controls.Add(Me.Label52)
        Me.GroupBox5.Controls.Add(Me.TxtPunkt)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.TxtRegion)
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.tbINN_InPart)
        Me.GroupBox5.Controls.Add(Me.btnFindInPartner)
        Me.GroupBox5.Controls.Add(Me.tbNameSTR_IN_PART)
        Me.GroupBox5.Controls.Add(Me.tbKODS_IN_PART)
        Me.GroupBox5.Controls.Add(Me.Label41)
        Me.GroupBox5.Controls.Add(Me.cmbListInPartner)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(696, 272)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Сведения о получателе платежа (при списании) или сведения о  плательщике (при зачи" & _
    "слении)"
        '
        'tbTYPE_InPart
        '
        Me.tbTYPE_InPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTYPE_InPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbTYPE_InPart.Location = New System.Drawing.Point(226, 245)
        Me.tbTYPE_InPart.MaxLength = 0
        Me.tbTYPE_InPart.Name = "tbTYPE_InPart"
        Me.tbTYPE_InPart.ReadOnly = True
        Me.tbTYPE_InPart.Size = New System.Drawing.Size(462, 20)
        Me.tbTYPE_InPart.TabIndex = 137
        '
        'tbOKATO_InPart
        '
        Me.tbOKATO_InPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOKATO_InPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbOKATO_InPart.Location = New System.Drawing.Point(535, 195)
        Me.tbOKATO_InPart.MaxLength = 0
        Me.tbOKATO_InPart.Name = "tbOKATO_InPart"
        Me.tbOKATO_InPart.ReadOnly = True
        Me.tbOKATO_InPart.Size = New System.Drawing.Size(152, 20)
        Me.tbOKATO_InPart.TabIndex = 136
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(8, 45)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(259, 20)
        Me.Label40.TabIndex = 135
        Me.Label40.Text = "Код страны регистрации "
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDGR
        '
        Me.TxtDGR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtDGR.Location = New System.Drawing.Point(535, 220)
        Me.TxtDGR.MaxLength = 0
        Me.TxtDGR.Name = "TxtDGR"
        Me.TxtDGR.ReadOnly = True
        Me.TxtDGR.Size = New System.Drawing.Size(152, 20)
        Me.TxtDGR.TabIndex = 125
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(360, 220)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(170, 20)
        Me.Label43.TabIndex = 134
        Me.Label43.Text = "Дата гос. регистрации"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(432, 195)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(98, 20)
        Me.Label44.TabIndex = 133
        Me.Label44.Text = "ОКАТО"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKIO_InPart
        '
        Me.tbKIO_InPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKIO_InPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbKIO_InPart.Location = New System.Drawing.Point(535, 170)
        Me.tbKIO_InPart.MaxLength = 0
        Me.tbKIO_InPart.Name = "tbKIO_InPart"
        Me.tbKIO_InPart.ReadOnly = True
        Me.tbKIO_InPart.Size = New System.Drawing.Size(152, 20)
        Me.tbKIO_InPart.TabIndex = 119
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(432, 170)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(98, 20)
        Me.Label53.TabIndex = 132
        Me.Label53.Text = "КИО"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 245)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(212, 20)
        Me.Label45.TabIndex = 131
        Me.Label45.Text = "Тип Иностранного Контрагента"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOKPO
        '
        Me.TxtOKPO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtOKPO.Location = New System.Drawing.Point(226, 220)
        Me.TxtOKPO.MaxLength = 0
        Me.TxtOKPO.Name = "TxtOKPO"
        Me.TxtOKPO.ReadOnly = True
        Me.TxtOKPO.Size = New System.Drawing.Size(126, 20)
        Me.TxtOKPO.TabIndex = 124
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 220)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(212, 20)
        Me.Label46.TabIndex = 130
        Me.Label46.Text = "ОКПО"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 195)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(212, 20)
        Me.Label47.TabIndex = 129
        Me.Label47.Text = "ИНН"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOGRNIP
        '
        Me.TxtOGRNIP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtOGRNIP.Location = New System.Drawing.Point(226, 170)
        Me.TxtOGRNIP.MaxLength = 0
        Me.TxtOGRNIP.Name = "TxtOGRNIP"
        Me.TxtOGRNIP.ReadOnly = True
        Me.TxtOGRNIP.Size = New System.Drawing.Size(198, 20)
        Me.TxtOGRNIP.TabIndex = 118
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(8, 170)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(212, 20)
        Me.Label48.TabIndex = 128
        Me.Label48.Text = "ОГРН / ОГРНИП / Рег.номер"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOffice
        '
        Me.TxtOffice.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtOffice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtOffice.Location = New System.Drawing.Point(600, 145)
        Me.TxtOffice.MaxLength = 0
        Me.TxtOffice.Name = "TxtOffice"
        Me.TxtOffice.ReadOnly = True
        Me.TxtOffice.Size = New System.Drawing.Size(88, 20)
        Me.TxtOffice.TabIndex = 116
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(476, 145)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(118, 20)
        Me.Label49.TabIndex = 127
        Me.Label49.Text = "Офис (квартира)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtKorpus
        '
        Me.TxtKorpus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtKorpus.Location = New System.Drawing.Point(390, 145)
        Me.TxtKorpus.MaxLength = 0
        Me.TxtKorpus.Name = "TxtKorpus"
        Me.TxtKorpus.ReadOnly = True
        Me.TxtKorpus.Size = New System.Drawing.Size(80, 20)
        Me.TxtKorpus.TabIndex = 115
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(255, 145)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(128, 20)
        Me.Label50.TabIndex = 123
        Me.Label50.Text = "Корпус (строение)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtHouse
        '
        Me.TxtHouse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtHouse.Location = New System.Drawing.Point(166, 145)
        Me.TxtHouse.MaxLength = 0
        Me.TxtHouse.Name = "TxtHouse"
        Me.TxtHouse.ReadOnly = True
        Me.TxtHouse.Size = New System.Drawing.Size(82, 20)
        Me.TxtHouse.TabIndex = 113
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(8, 145)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(152, 20)
        Me.Label51.TabIndex = 121
        Me.Label51.Text = "Номер дома (владение)"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtStreet
        '
        Me.TxtStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtStreet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtStreet.Location = New System.Drawing.Point(273, 120)
        Me.TxtStreet.MaxLength = 0
        Me.TxtStreet.Name = "TxtStreet"
        Me.TxtStreet.ReadOnly = True
        Me.TxtStreet.Size = New System.Drawing.Size(414, 20)
        Me.TxtStreet.TabIndex = 112
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(8, 120)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(259, 20)
        Me.Label52.TabIndex = 117
        Me.Label52.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPunkt
        '
        Me.TxtPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtPunkt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtPunkt.Location = New System.Drawing.Point(273, 95)
        Me.TxtPunkt.MaxLength = 0
        Me.TxtPunkt.Name = "TxtPunkt"
        Me.TxtPunkt.ReadOnly = True
        Me.TxtPunkt.Size = New System.Drawing.Size(414, 20)
        Me.TxtPunkt.TabIndex = 111
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(8, 95)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(259, 20)
        Me.Label54.TabIndex = 114
        Me.Label54.Text = "Город (населённый пункт)"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRegion
        '
        Me.TxtRegion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtRegion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtRegion.Location = New System.Drawing.Point(273, 70)
        Me.TxtRegion.MaxLength = 0
        Me.TxtRegion.Name = "TxtRegion"
        Me.TxtRegion.ReadOnly = True
        Me.TxtRegion.Size = New System.Drawing.Size(414, 20)
        Me.TxtRegion.TabIndex = 110
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(8, 70)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(259, 20)
        Me.Label55.TabIndex = 109
        Me.Label55.Text = "Район (регион)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbINN_InPart
        '
        Me.tbINN_InPart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbINN_InPart.Location = New System.Drawing.Point(226, 195)
        Me.tbINN_InPart.MaxLength = 0
        Me.tbINN_InPart.Name = "tbINN_InPart"
        Me.tbINN_InPart.ReadOnly = True
        Me.tbINN_InPart.Size = New System.Drawing.Size(198, 20)
        Me.tbINN_InPart.TabIndex = 120
        '
        'btnFindInPartner
        '
        Me.btnFindInPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindInPartner.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindInPartner.Location = New System.Drawing.Point(658, 19)
        Me.btnFindInPartner.Name = "btnFindInPartner"
        Me.btnFindInPartner.Size = New System.Drawing.Size(30, 23)
        Me.btnFindInPartner.TabIndex = 3
        '
        'tbNameSTR_IN_PART
        '
        Me.tbNameSTR_IN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameSTR_IN_PART.Location = New System.Drawing.Point(344, 45)
        Me.tbNameSTR_IN_PART.MaxLength = 0
        Me.tbNameSTR_IN_PART.Name = "tbNameSTR_IN_PART"
        Me.tbNameSTR_IN_PART.ReadOnly = True
        Me.tbNameSTR_IN_PART.Size = New System.Drawing.Size(343, 20)
        Me.tbNameSTR_IN_PART.TabIndex = 6
        '
        'tbKODS_IN_PART
        '
        Me.tbKODS_IN_PART.Location = New System.Drawing.Point(273, 45)
        Me.tbKODS_IN_PART.MaxLength = 0
        Me.tbKODS_IN_PART.Name = "tbKODS_IN_PART"
        Me.tbKODS_IN_PART.ReadOnly = True
        Me.tbKODS_IN_PART.Size = New System.Drawing.Size(62, 20)
        Me.tbKODS_IN_PART.TabIndex = 5
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(8, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(259, 21)
        Me.Label41.TabIndex = 105
        Me.Label41.Text = "Наименование получателя / плательщика"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbListInPartner
        '
        Me.cmbListInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbListInPartner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListInPartner.ItemHeight = 13
        Me.cmbListInPartner.Location = New System.Drawing.Point(273, 20)
        Me.cmbListInPartner.Name = "cmbListInPartner"
        Me.cmbListInPartner.Size = New System.Drawing.Size(378, 21)
        Me.cmbListInPartner.TabIndex = 1
        '
        'tabBANK
        '
        Me.tabBANK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabBANK.Controls.Add(Me.GroupBox2)
        Me.tabBANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabBANK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tabBANK.ImageIndex = 2
        Me.tabBANK.Location = New System.Drawing.Point(4, 70)
        Me.tabBANK.Name = "tabBANK"
        Me.tabBANK.Size = New System.Drawing.Size(712, 480)
        Me.tabBANK.TabIndex = 3
        Me.tabBANK.Text = "4. Сведения об уполномоченном банке"
        Me.tabBANK.ToolTipText = "Сведения об уполномоченном банке"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.tbINN)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.tbBankRegNumber)
        Me.GroupBox2.Controls.Add(Me.tbNAMEB_S)
        Me.GroupBox2.Controls.Add(Me.tbBankName)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.tbBankBIK)
        Me.GroupBox2.Controls.Add(Me.tbOKATO)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(694, 470)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'tbINN
        '
        Me.tbINN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINN.Location = New System.Drawing.Point(272, 140)
        Me.tbINN.MaxLength = 0
        Me.tbINN.Name = "tbINN"
        Me.tbINN.ReadOnly = True
        Me.tbINN.Size = New System.Drawing.Size(168, 20)
        Me.tbINN.TabIndex = 128
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(8, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 20)
        Me.Label1.TabIndex = 127
        Me.Label1.Text = "ИНН"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBankRegNumber
        '
        Me.tbBankRegNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBankRegNumber.Location = New System.Drawing.Point(272, 65)
        Me.tbBankRegNumber.MaxLength = 0
        Me.tbBankRegNumber.Name = "tbBankRegNumber"
        Me.tbBankRegNumber.ReadOnly = True
        Me.tbBankRegNumber.Size = New System.Drawing.Size(168, 20)
        Me.tbBankRegNumber.TabIndex = 126
        '
        'tbNAMEB_S
        '
        Me.tbNAMEB_S.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEB_S.Location = New System.Drawing.Point(272, 40)
        Me.tbNAMEB_S.MaxLength = 300
        Me.tbNAMEB_S.Name = "tbNAMEB_S"
        Me.tbNAMEB_S.ReadOnly = True
        Me.tbNAMEB_S.Size = New System.Drawing.Size(416, 20)
        Me.tbNAMEB_S.TabIndex = 125
        '
        'tbBankName
        '
        Me.tbBankName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBankName.Location = New System.Drawing.Point(272, 15)
        Me.tbBankName.MaxLength = 300
        Me.tbBankName.Name = "tbBankName"
        Me.tbBankName.ReadOnly = True
        Me.tbBankName.Size = New System.Drawing.Size(416, 20)
        Me.tbBankName.TabIndex = 124
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 40)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(255, 20)
        Me.Label17.TabIndex = 123
        Me.Label17.Text = "Сокращенное наименование"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(255, 20)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "Полное наименование"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBankBIK
        '
        Me.tbBankBIK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBankBIK.Location = New System.Drawing.Point(272, 115)
        Me.tbBankBIK.MaxLength = 0
        Me.tbBankBIK.Name = "tbBankBIK"
        Me.tbBankBIK.ReadOnly = True
        Me.tbBankBIK.Size = New System.Drawing.Size(168, 20)
        Me.tbBankBIK.TabIndex = 121
        '
        'tbOKATO
        '
        Me.tbOKATO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOKATO.Location = New System.Drawing.Point(272, 90)
        Me.tbOKATO.MaxLength = 0
        Me.tbOKATO.Name = "tbOKATO"
        Me.tbOKATO.ReadOnly = True
        Me.tbOKATO.Size = New System.Drawing.Size(168, 20)
        Me.tbOKATO.TabIndex = 120
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(8, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 20)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "БИК"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(8, 90)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(255, 20)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "ОКАТО"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 65)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(255, 20)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "Регистрационный  / порядковый номер"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        Me.ImageList1.Images.SetKeyName(2, "")
        Me.ImageList1.Images.SetKeyName(3, "")
        Me.ImageList1.Images.SetKeyName(4, "")
        '
        'Frm321P_ADD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(736, 590)
        Me.Controls.Add(Me.tab321P)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnExit)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm321P_ADD"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.tab321P.ResumeLayout(False)
        Me.tabOPER_OSN.ResumeLayout(False)
        Me.tb321P.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbDocForReference.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbVioletion.ResumeLayout(False)
        Me.grbVioletion.PerformLayout()
        Me.grbResident.ResumeLayout(False)
        Me.TabOPER_DOP.ResumeLayout(False)
        Me.TabOPER_DOP.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabIN_PART.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.tabBANK.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
