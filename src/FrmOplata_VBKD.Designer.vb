Partial Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOplata_VBKD))
        Me.Label43 = New System.Windows.Forms.Label()
        Me.btnPrim_Info = New System.Windows.Forms.PictureBox()
        Me.tbPRIM_Full = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbPR_CASH = New System.Windows.Forms.ComboBox()
        Me.tbPRIM_BANK = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbU_ISB_ID = New System.Windows.Forms.TextBox()
        Me.lbD_AVANS = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtU_ISB_ID = New System.Windows.Forms.Label()
        Me.cmbNameKOD_VAL = New System.Windows.Forms.ComboBox()
        Me.cmbKOD_VAL = New System.Windows.Forms.ComboBox()
        Me.cmbPR_PRED_DOC = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.cmbPRIZ_138 = New System.Windows.Forms.ComboBox()
        Me.tbD_AVANS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbN_KOR = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.chkPRIZ_FIX = New System.Windows.Forms.CheckBox()
        Me.lbPRIZ_FIX = New System.Windows.Forms.Label()
        Me.cmbTYPE_99010 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbTYPE = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.tbREGNB_KOR2 = New System.Windows.Forms.TextBox()
        Me.tbREGNB_KOR1 = New System.Windows.Forms.TextBox()
        Me.tbREGNB2 = New System.Windows.Forms.TextBox()
        Me.tbREGNB1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tbD_REFER = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPRIM = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.chkKOR = New System.Windows.Forms.CheckBox()
        Me.CmbNameCountry = New System.Windows.Forms.ComboBox()
        Me.cmbCountry = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbD_OZHID = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbNameVALK = New System.Windows.Forms.ComboBox()
        Me.cmbVALK = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbSUMP = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbNameVALP = New System.Windows.Forms.ComboBox()
        Me.cmbVALP = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tbSUMK = New System.Windows.Forms.TextBox()
        Me.btnSelectKODOP = New System.Windows.Forms.Button()
        Me.tbKODOP = New System.Windows.Forms.TextBox()
        Me.btnTuningKODOP = New System.Windows.Forms.Button()
        Me.cmbDIRECTION = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbKODOP = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tbD_SPR_PRED = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.tbN_PS = New System.Windows.Forms.TextBox()
        Me.ToolTipKODOP = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.tabs = New System.Windows.Forms.TabControl()
        Me.tabMain = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.gbZarubezhSchet = New System.Windows.Forms.GroupBox()
        Me.tbZarubezhSchet_SWIFT = New System.Windows.Forms.TextBox()
        Me.tbZarubezhSchet_BankName = New System.Windows.Forms.TextBox()
        Me.btnZarubezhSchet_Add = New System.Windows.Forms.Button()
        Me.btnZarubezhSchet_Find = New System.Windows.Forms.Button()
        Me.cmbZARUBEZH_SCHET = New System.Windows.Forms.ComboBox()
        Me.txtZarubezhSchet = New System.Windows.Forms.Label()
        Me.txtKodsInBank = New System.Windows.Forms.Label()
        Me.cmbKODS_IN_BANK = New System.Windows.Forms.ComboBox()
        Me.cmbKodsInBank_CountryName = New System.Windows.Forms.ComboBox()
        Me.tabDop = New System.Windows.Forms.TabPage()
        Me.btnSelectVID_USLUG = New System.Windows.Forms.Button()
        Me.tbNAME_USLUG = New System.Windows.Forms.TextBox()
        Me.cmbVID_USLUG = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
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
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabs.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.gbZarubezhSchet.SuspendLayout()
        Me.tabDop.SuspendLayout()
        Me.gbTHIRD_PARTY.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.Location = New System.Drawing.Point(6, 27)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(342, 21)
        Me.Label43.TabIndex = 133
        Me.Label43.Text = "Нормативный правовой акт Банка России"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPrim_Info
        '
        Me.btnPrim_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrim_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrim_Info.Image = My.Resources.Resources.img_Question_20x20
        Me.btnPrim_Info.Location = New System.Drawing.Point(773, 51)
        Me.btnPrim_Info.Name = "btnPrim_Info"
        Me.btnPrim_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPrim_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPrim_Info.TabIndex = 266
        Me.btnPrim_Info.TabStop = False
        '
        'tbPRIM_Full
        '
        Me.tbPRIM_Full.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_Full.Location = New System.Drawing.Point(272, 51)
        Me.tbPRIM_Full.MaxLength = 500
        Me.tbPRIM_Full.Name = "tbPRIM_Full"
        Me.tbPRIM_Full.ReadOnly = True
        Me.tbPRIM_Full.Size = New System.Drawing.Size(495, 20)
        Me.tbPRIM_Full.TabIndex = 4
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Silver
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(6, 51)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(260, 20)
        Me.Label85.TabIndex = 265
        Me.Label85.Text = "Итоговое примечание для ВБК"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 399)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(364, 20)
        Me.Label18.TabIndex = 224
        Me.Label18.Text = "Проведение расчётов с нерезидентами в наличной форме"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_CASH
        '
        Me.cmbPR_CASH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_CASH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_CASH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_CASH.Location = New System.Drawing.Point(377, 399)
        Me.cmbPR_CASH.Name = "cmbPR_CASH"
        Me.cmbPR_CASH.Size = New System.Drawing.Size(416, 21)
        Me.cmbPR_CASH.TabIndex = 29
        '
        'tbPRIM_BANK
        '
        Me.tbPRIM_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_BANK.Location = New System.Drawing.Point(272, 75)
        Me.tbPRIM_BANK.MaxLength = 500
        Me.tbPRIM_BANK.Name = "tbPRIM_BANK"
        Me.tbPRIM_BANK.Size = New System.Drawing.Size(521, 20)
        Me.tbPRIM_BANK.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(260, 20)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "Особые отметки банка"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(272, 99)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.ReadOnly = True
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(521, 20)
        Me.tbU_ISB_ID.TabIndex = 6
        '
        'lbD_AVANS
        '
        Me.lbD_AVANS.AutoSize = True
        Me.lbD_AVANS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_AVANS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbD_AVANS.Location = New System.Drawing.Point(538, 3)
        Me.lbD_AVANS.Name = "lbD_AVANS"
        Me.lbD_AVANS.Size = New System.Drawing.Size(162, 13)
        Me.lbD_AVANS.TabIndex = 221
        Me.lbD_AVANS.Text = "* не обязательно к заполнению"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(6, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(260, 21)
        Me.Label7.TabIndex = 220
        Me.Label7.Text = "Валюта корреспондентского счёта"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(6, 99)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(260, 20)
        Me.txtU_ISB_ID.TabIndex = 85
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор платежа"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameKOD_VAL
        '
        Me.cmbNameKOD_VAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameKOD_VAL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameKOD_VAL.Location = New System.Drawing.Point(351, 251)
        Me.cmbNameKOD_VAL.Name = "cmbNameKOD_VAL"
        Me.cmbNameKOD_VAL.Size = New System.Drawing.Size(192, 21)
        Me.cmbNameKOD_VAL.TabIndex = 20
        Me.cmbNameKOD_VAL.TabStop = False
        '
        'cmbKOD_VAL
        '
        Me.cmbKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKOD_VAL.Location = New System.Drawing.Point(271, 251)
        Me.cmbKOD_VAL.MaxLength = 3
        Me.cmbKOD_VAL.Name = "cmbKOD_VAL"
        Me.cmbKOD_VAL.Size = New System.Drawing.Size(74, 21)
        Me.cmbKOD_VAL.TabIndex = 19
        '
        'cmbPR_PRED_DOC
        '
        Me.cmbPR_PRED_DOC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_PRED_DOC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_PRED_DOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPR_PRED_DOC.FormattingEnabled = True
        Me.cmbPR_PRED_DOC.Items.AddRange(New Object() {"", "1 – документы не представлены в соответствии с пунктами 2.7 и 2.15 181-И", resources.GetString("cmbPR_PRED_DOC.Items"), "3 – документы не представлены в соответствии с пунктами 2.2 и 2.23 181-И", "4 – документы представлены", "5 – документы не представлены в соответствии с абзацами вторым, третьим и пятым подпункта 2.3 пункта 2 приложения 2 181-И"})
        Me.cmbPR_PRED_DOC.Location = New System.Drawing.Point(271, 101)
        Me.cmbPR_PRED_DOC.Name = "cmbPR_PRED_DOC"
        Me.cmbPR_PRED_DOC.Size = New System.Drawing.Size(522, 21)
        Me.cmbPR_PRED_DOC.TabIndex = 5
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label60.Location = New System.Drawing.Point(6, 101)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(259, 21)
        Me.Label60.TabIndex = 216
        Me.Label60.Text = "Признак представления документов"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIZ_138
        '
        Me.cmbPRIZ_138.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIZ_138.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPRIZ_138.FormattingEnabled = True
        Me.cmbPRIZ_138.Location = New System.Drawing.Point(354, 28)
        Me.cmbPRIZ_138.Name = "cmbPRIZ_138"
        Me.cmbPRIZ_138.Size = New System.Drawing.Size(75, 21)
        Me.cmbPRIZ_138.TabIndex = 2
        '
        'tbD_AVANS
        '
        Me.tbD_AVANS.Enabled = False
        Me.tbD_AVANS.Location = New System.Drawing.Point(432, 3)
        Me.tbD_AVANS.MaxLength = 10
        Me.tbD_AVANS.Name = "tbD_AVANS"
        Me.tbD_AVANS.Size = New System.Drawing.Size(104, 20)
        Me.tbD_AVANS.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(272, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(154, 20)
        Me.Label4.TabIndex = 215
        Me.Label4.Text = "Срок возврата аванса"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KOR
        '
        Me.tbN_KOR.Enabled = False
        Me.tbN_KOR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_KOR.Location = New System.Drawing.Point(619, 375)
        Me.tbN_KOR.MaxLength = 10
        Me.tbN_KOR.Name = "tbN_KOR"
        Me.tbN_KOR.Size = New System.Drawing.Size(62, 20)
        Me.tbN_KOR.TabIndex = 28
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.Silver
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label80.Location = New System.Drawing.Point(377, 375)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(236, 20)
        Me.Label80.TabIndex = 213
        Me.Label80.Text = "Порядковый номер корректировки"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkPRIZ_FIX
        '
        Me.chkPRIZ_FIX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkPRIZ_FIX.Location = New System.Drawing.Point(354, 55)
        Me.chkPRIZ_FIX.Name = "chkPRIZ_FIX"
        Me.chkPRIZ_FIX.Size = New System.Drawing.Size(16, 16)
        Me.chkPRIZ_FIX.TabIndex = 3
        Me.chkPRIZ_FIX.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbPRIZ_FIX
        '
        Me.lbPRIZ_FIX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPRIZ_FIX.BackColor = System.Drawing.Color.Silver
        Me.lbPRIZ_FIX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPRIZ_FIX.Location = New System.Drawing.Point(6, 52)
        Me.lbPRIZ_FIX.Name = "lbPRIZ_FIX"
        Me.lbPRIZ_FIX.Size = New System.Drawing.Size(342, 21)
        Me.lbPRIZ_FIX.TabIndex = 211
        Me.lbPRIZ_FIX.Text = "Признак периодического фиксированного платежа"
        Me.lbPRIZ_FIX.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbTYPE_99010
        '
        Me.cmbTYPE_99010.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_99010.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE_99010.Location = New System.Drawing.Point(598, 176)
        Me.cmbTYPE_99010.Name = "cmbTYPE_99010"
        Me.cmbTYPE_99010.Size = New System.Drawing.Size(195, 21)
        Me.cmbTYPE_99010.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Silver
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Location = New System.Drawing.Point(472, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(120, 21)
        Me.Label11.TabIndex = 209
        Me.Label11.Text = "для кода 99010"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTYPE
        '
        Me.cmbTYPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbTYPE.Location = New System.Drawing.Point(271, 176)
        Me.cmbTYPE.Name = "cmbTYPE"
        Me.cmbTYPE.Size = New System.Drawing.Size(195, 21)
        Me.cmbTYPE.TabIndex = 11
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(259, 21)
        Me.Label19.TabIndex = 208
        Me.Label19.Text = "Детализация"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbREGNB_KOR2
        '
        Me.tbREGNB_KOR2.Enabled = False
        Me.tbREGNB_KOR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNB_KOR2.Location = New System.Drawing.Point(567, 447)
        Me.tbREGNB_KOR2.MaxLength = 4
        Me.tbREGNB_KOR2.Name = "tbREGNB_KOR2"
        Me.tbREGNB_KOR2.Size = New System.Drawing.Size(55, 20)
        Me.tbREGNB_KOR2.TabIndex = 33
        '
        'tbREGNB_KOR1
        '
        Me.tbREGNB_KOR1.Enabled = False
        Me.tbREGNB_KOR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNB_KOR1.Location = New System.Drawing.Point(486, 447)
        Me.tbREGNB_KOR1.MaxLength = 4
        Me.tbREGNB_KOR1.Name = "tbREGNB_KOR1"
        Me.tbREGNB_KOR1.Size = New System.Drawing.Size(55, 20)
        Me.tbREGNB_KOR1.TabIndex = 32
        '
        'tbREGNB2
        '
        Me.tbREGNB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNB2.Location = New System.Drawing.Point(567, 423)
        Me.tbREGNB2.MaxLength = 4
        Me.tbREGNB2.Name = "tbREGNB2"
        Me.tbREGNB2.Size = New System.Drawing.Size(55, 20)
        Me.tbREGNB2.TabIndex = 31
        '
        'tbREGNB1
        '
        Me.tbREGNB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbREGNB1.Location = New System.Drawing.Point(486, 423)
        Me.tbREGNB1.MaxLength = 4
        Me.tbREGNB1.Name = "tbREGNB1"
        Me.tbREGNB1.Size = New System.Drawing.Size(55, 20)
        Me.tbREGNB1.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(546, 447)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 24)
        Me.Label3.TabIndex = 205
        Me.Label3.Text = "/"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(546, 423)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 24)
        Me.Label16.TabIndex = 202
        Me.Label16.Text = "/"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 77)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(259, 20)
        Me.Label21.TabIndex = 199
        Me.Label21.Text = "Дата платежа"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REFER
        '
        Me.tbD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REFER.Location = New System.Drawing.Point(271, 77)
        Me.tbD_REFER.MaxLength = 10
        Me.tbD_REFER.Name = "tbD_REFER"
        Me.tbD_REFER.Size = New System.Drawing.Size(93, 20)
        Me.tbD_REFER.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 447)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(474, 20)
        Me.Label2.TabIndex = 197
        Me.Label2.Text = "Регистрационный номер банка, корректировавшего данные сведения в ВБК"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 423)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(474, 20)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(272, 27)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(521, 20)
        Me.tbPRIM.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(260, 20)
        Me.Label17.TabIndex = 195
        Me.Label17.Text = "Примечание для ВБК"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.Location = New System.Drawing.Point(6, 375)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(342, 20)
        Me.Label42.TabIndex = 190
        Me.Label42.Text = "Признак корректировки записи"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkKOR
        '
        Me.chkKOR.Location = New System.Drawing.Point(354, 377)
        Me.chkKOR.Name = "chkKOR"
        Me.chkKOR.Size = New System.Drawing.Size(16, 16)
        Me.chkKOR.TabIndex = 27
        '
        'CmbNameCountry
        '
        Me.CmbNameCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbNameCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbNameCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CmbNameCountry.Location = New System.Drawing.Point(435, 351)
        Me.CmbNameCountry.Name = "CmbNameCountry"
        Me.CmbNameCountry.Size = New System.Drawing.Size(358, 21)
        Me.CmbNameCountry.TabIndex = 26
        Me.CmbNameCountry.TabStop = False
        '
        'cmbCountry
        '
        Me.cmbCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbCountry.Location = New System.Drawing.Point(355, 351)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Size = New System.Drawing.Size(74, 21)
        Me.cmbCountry.TabIndex = 25
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 351)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(342, 20)
        Me.Label24.TabIndex = 188
        Me.Label24.Text = "Код страны банка - получателя (отправителя) платежа"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Location = New System.Drawing.Point(162, 3)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(104, 20)
        Me.tbD_OZHID.TabIndex = 1
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(6, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(150, 20)
        Me.Label65.TabIndex = 185
        Me.Label65.Text = "Ожидаемый срок"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Location = New System.Drawing.Point(549, 226)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 21)
        Me.Label5.TabIndex = 183
        Me.Label5.Text = "Сумма"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameVALK.Location = New System.Drawing.Point(351, 226)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(192, 21)
        Me.cmbNameVALK.TabIndex = 17
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALK.Location = New System.Drawing.Point(271, 226)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(74, 21)
        Me.cmbVALK.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 226)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(260, 21)
        Me.Label6.TabIndex = 182
        Me.Label6.Text = "Валюта контракта"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMP
        '
        Me.tbSUMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUMP.Location = New System.Drawing.Point(631, 201)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(162, 20)
        Me.tbSUMP.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.Location = New System.Drawing.Point(549, 201)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 21)
        Me.Label10.TabIndex = 181
        Me.Label10.Text = "Сумма"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbNameVALP.Location = New System.Drawing.Point(351, 201)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(192, 21)
        Me.cmbNameVALP.TabIndex = 14
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVALP.Location = New System.Drawing.Point(271, 201)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(74, 21)
        Me.cmbVALP.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 201)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(260, 21)
        Me.Label9.TabIndex = 180
        Me.Label9.Text = "Валюта платежа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUMK.Location = New System.Drawing.Point(631, 226)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(162, 20)
        Me.tbSUMK.TabIndex = 18
        '
        'btnSelectKODOP
        '
        Me.btnSelectKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelectKODOP.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectKODOP.Location = New System.Drawing.Point(738, 151)
        Me.btnSelectKODOP.Name = "btnSelectKODOP"
        Me.btnSelectKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnSelectKODOP.TabIndex = 9
        Me.btnSelectKODOP.TabStop = False
        '
        'tbKODOP
        '
        Me.tbKODOP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKODOP.Location = New System.Drawing.Point(354, 151)
        Me.tbKODOP.MaxLength = 0
        Me.tbKODOP.Name = "tbKODOP"
        Me.tbKODOP.ReadOnly = True
        Me.tbKODOP.Size = New System.Drawing.Size(378, 20)
        Me.tbKODOP.TabIndex = 8
        Me.tbKODOP.TabStop = False
        '
        'btnTuningKODOP
        '
        Me.btnTuningKODOP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTuningKODOP.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTuningKODOP.Location = New System.Drawing.Point(767, 151)
        Me.btnTuningKODOP.Name = "btnTuningKODOP"
        Me.btnTuningKODOP.Size = New System.Drawing.Size(26, 22)
        Me.btnTuningKODOP.TabIndex = 10
        Me.btnTuningKODOP.TabStop = False
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbDIRECTION.Location = New System.Drawing.Point(271, 126)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(522, 21)
        Me.cmbDIRECTION.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 126)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(259, 21)
        Me.Label12.TabIndex = 170
        Me.Label12.Text = "Признак (направление) платежа"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODOP
        '
        Me.cmbKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODOP.Location = New System.Drawing.Point(271, 151)
        Me.cmbKODOP.MaxLength = 5
        Me.cmbKODOP.Name = "cmbKODOP"
        Me.cmbKODOP.Size = New System.Drawing.Size(74, 21)
        Me.cmbKODOP.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 151)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(259, 21)
        Me.Label15.TabIndex = 169
        Me.Label15.Text = "Код вида валютной операции"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SPR_PRED
        '
        Me.tbD_SPR_PRED.Location = New System.Drawing.Point(12, 654)
        Me.tbD_SPR_PRED.MaxLength = 10
        Me.tbD_SPR_PRED.Name = "tbD_SPR_PRED"
        Me.tbD_SPR_PRED.Size = New System.Drawing.Size(93, 20)
        Me.tbD_SPR_PRED.TabIndex = 31
        Me.tbD_SPR_PRED.Visible = False
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(342, 20)
        Me.Label13.TabIndex = 167
        Me.Label13.Text = "Номер УК ( ПС )"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Enabled = False
        Me.tbN_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS.Location = New System.Drawing.Point(354, 3)
        Me.tbN_PS.MaxLength = 20
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.Size = New System.Drawing.Size(439, 20)
        Me.tbN_PS.TabIndex = 1
        '
        'ToolTipKODOP
        '
        Me.ToolTipKODOP.AutoPopDelay = 5000
        Me.ToolTipKODOP.InitialDelay = 500
        Me.ToolTipKODOP.ReshowDelay = 100
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(618, 515)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 168
        Me.btnSave.TabStop = False
        Me.btnSave.Text = "Сохранить"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(717, 515)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(93, 23)
        Me.btnExit.TabIndex = 169
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Закрыть"
        '
        'tabs
        '
        Me.tabs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabs.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tabs.Controls.Add(Me.tabMain)
        Me.tabs.Controls.Add(Me.tabDop)
        Me.tabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabs.Location = New System.Drawing.Point(5, 5)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(809, 506)
        Me.tabs.TabIndex = 170
        '
        'tabMain
        '
        Me.tabMain.BackColor = System.Drawing.SystemColors.Control
        Me.tabMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabMain.Controls.Add(Me.Label14)
        Me.tabMain.Controls.Add(Me.gbZarubezhSchet)
        Me.tabMain.Controls.Add(Me.Label43)
        Me.tabMain.Controls.Add(Me.Label15)
        Me.tabMain.Controls.Add(Me.cmbKODOP)
        Me.tabMain.Controls.Add(Me.tbN_PS)
        Me.tabMain.Controls.Add(Me.Label13)
        Me.tabMain.Controls.Add(Me.Label12)
        Me.tabMain.Controls.Add(Me.cmbDIRECTION)
        Me.tabMain.Controls.Add(Me.btnTuningKODOP)
        Me.tabMain.Controls.Add(Me.tbKODOP)
        Me.tabMain.Controls.Add(Me.Label18)
        Me.tabMain.Controls.Add(Me.btnSelectKODOP)
        Me.tabMain.Controls.Add(Me.tbSUMK)
        Me.tabMain.Controls.Add(Me.cmbPR_CASH)
        Me.tabMain.Controls.Add(Me.Label9)
        Me.tabMain.Controls.Add(Me.Label7)
        Me.tabMain.Controls.Add(Me.cmbVALP)
        Me.tabMain.Controls.Add(Me.cmbNameVALP)
        Me.tabMain.Controls.Add(Me.cmbNameKOD_VAL)
        Me.tabMain.Controls.Add(Me.Label10)
        Me.tabMain.Controls.Add(Me.cmbKOD_VAL)
        Me.tabMain.Controls.Add(Me.Label24)
        Me.tabMain.Controls.Add(Me.tbN_KOR)
        Me.tabMain.Controls.Add(Me.tbSUMP)
        Me.tabMain.Controls.Add(Me.cmbCountry)
        Me.tabMain.Controls.Add(Me.cmbPR_PRED_DOC)
        Me.tabMain.Controls.Add(Me.Label80)
        Me.tabMain.Controls.Add(Me.Label6)
        Me.tabMain.Controls.Add(Me.CmbNameCountry)
        Me.tabMain.Controls.Add(Me.Label60)
        Me.tabMain.Controls.Add(Me.tbREGNB_KOR2)
        Me.tabMain.Controls.Add(Me.cmbVALK)
        Me.tabMain.Controls.Add(Me.chkKOR)
        Me.tabMain.Controls.Add(Me.cmbPRIZ_138)
        Me.tabMain.Controls.Add(Me.tbREGNB_KOR1)
        Me.tabMain.Controls.Add(Me.cmbNameVALK)
        Me.tabMain.Controls.Add(Me.Label42)
        Me.tabMain.Controls.Add(Me.tbREGNB2)
        Me.tabMain.Controls.Add(Me.Label5)
        Me.tabMain.Controls.Add(Me.tbREGNB1)
        Me.tabMain.Controls.Add(Me.Label3)
        Me.tabMain.Controls.Add(Me.tbD_REFER)
        Me.tabMain.Controls.Add(Me.chkPRIZ_FIX)
        Me.tabMain.Controls.Add(Me.Label16)
        Me.tabMain.Controls.Add(Me.Label21)
        Me.tabMain.Controls.Add(Me.lbPRIZ_FIX)
        Me.tabMain.Controls.Add(Me.Label2)
        Me.tabMain.Controls.Add(Me.Label19)
        Me.tabMain.Controls.Add(Me.cmbTYPE_99010)
        Me.tabMain.Controls.Add(Me.Label1)
        Me.tabMain.Controls.Add(Me.cmbTYPE)
        Me.tabMain.Controls.Add(Me.Label11)
        Me.tabMain.Location = New System.Drawing.Point(4, 25)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMain.Size = New System.Drawing.Size(801, 477)
        Me.tabMain.TabIndex = 0
        Me.tabMain.Text = "1. Основная информация"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(99, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(166, 21)
        Me.Label14.TabIndex = 209
        Me.Label14.Text = "для кодов 35010 и 35020"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'gbZarubezhSchet
        '
        Me.gbZarubezhSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbZarubezhSchet.Controls.Add(Me.tbZarubezhSchet_SWIFT)
        Me.gbZarubezhSchet.Controls.Add(Me.tbZarubezhSchet_BankName)
        Me.gbZarubezhSchet.Controls.Add(Me.btnZarubezhSchet_Add)
        Me.gbZarubezhSchet.Controls.Add(Me.btnZarubezhSchet_Find)
        Me.gbZarubezhSchet.Controls.Add(Me.cmbZARUBEZH_SCHET)
        Me.gbZarubezhSchet.Controls.Add(Me.txtZarubezhSchet)
        Me.gbZarubezhSchet.Controls.Add(Me.txtKodsInBank)
        Me.gbZarubezhSchet.Controls.Add(Me.cmbKODS_IN_BANK)
        Me.gbZarubezhSchet.Controls.Add(Me.cmbKodsInBank_CountryName)
        Me.gbZarubezhSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbZarubezhSchet.Location = New System.Drawing.Point(6, 278)
        Me.gbZarubezhSchet.Name = "gbZarubezhSchet"
        Me.gbZarubezhSchet.Size = New System.Drawing.Size(787, 70)
        Me.gbZarubezhSchet.TabIndex = 21
        Me.gbZarubezhSchet.TabStop = False
        Me.gbZarubezhSchet.Text = "Проведение расчётов через счета резидента в банках за пределами РФ"
        '
        'tbZarubezhSchet_SWIFT
        '
        Me.tbZarubezhSchet_SWIFT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbZarubezhSchet_SWIFT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbZarubezhSchet_SWIFT.Location = New System.Drawing.Point(353, 19)
        Me.tbZarubezhSchet_SWIFT.MaxLength = 0
        Me.tbZarubezhSchet_SWIFT.Name = "tbZarubezhSchet_SWIFT"
        Me.tbZarubezhSchet_SWIFT.ReadOnly = True
        Me.tbZarubezhSchet_SWIFT.Size = New System.Drawing.Size(100, 20)
        Me.tbZarubezhSchet_SWIFT.TabIndex = 23
        Me.tbZarubezhSchet_SWIFT.TabStop = False
        '
        'tbZarubezhSchet_BankName
        '
        Me.tbZarubezhSchet_BankName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbZarubezhSchet_BankName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbZarubezhSchet_BankName.Location = New System.Drawing.Point(248, 19)
        Me.tbZarubezhSchet_BankName.MaxLength = 0
        Me.tbZarubezhSchet_BankName.Name = "tbZarubezhSchet_BankName"
        Me.tbZarubezhSchet_BankName.ReadOnly = True
        Me.tbZarubezhSchet_BankName.Size = New System.Drawing.Size(99, 20)
        Me.tbZarubezhSchet_BankName.TabIndex = 122
        Me.tbZarubezhSchet_BankName.TabStop = False
        '
        'btnZarubezhSchet_Add
        '
        Me.btnZarubezhSchet_Add.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZarubezhSchet_Add.Image = My.Resources.Resources.img_Add_16x16
        Me.btnZarubezhSchet_Add.Location = New System.Drawing.Point(756, 18)
        Me.btnZarubezhSchet_Add.Name = "btnZarubezhSchet_Add"
        Me.btnZarubezhSchet_Add.Size = New System.Drawing.Size(26, 23)
        Me.btnZarubezhSchet_Add.TabIndex = 124
        Me.btnZarubezhSchet_Add.TabStop = False
        '
        'btnZarubezhSchet_Find
        '
        Me.btnZarubezhSchet_Find.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZarubezhSchet_Find.Image = My.Resources.Resources.img_Find_16x16
        Me.btnZarubezhSchet_Find.Location = New System.Drawing.Point(728, 18)
        Me.btnZarubezhSchet_Find.Name = "btnZarubezhSchet_Find"
        Me.btnZarubezhSchet_Find.Size = New System.Drawing.Size(26, 23)
        Me.btnZarubezhSchet_Find.TabIndex = 125
        Me.btnZarubezhSchet_Find.TabStop = False
        '
        'cmbZARUBEZH_SCHET
        '
        Me.cmbZARUBEZH_SCHET.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbZARUBEZH_SCHET.DisplayMember = "N_SCHET"
        Me.cmbZARUBEZH_SCHET.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZARUBEZH_SCHET.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbZARUBEZH_SCHET.Location = New System.Drawing.Point(459, 19)
        Me.cmbZARUBEZH_SCHET.MaxLength = 50
        Me.cmbZARUBEZH_SCHET.Name = "cmbZARUBEZH_SCHET"
        Me.cmbZARUBEZH_SCHET.Size = New System.Drawing.Size(265, 21)
        Me.cmbZARUBEZH_SCHET.TabIndex = 22
        Me.cmbZARUBEZH_SCHET.ValueMember = "SCHET_ID"
        '
        'txtZarubezhSchet
        '
        Me.txtZarubezhSchet.BackColor = System.Drawing.Color.Silver
        Me.txtZarubezhSchet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtZarubezhSchet.ForeColor = System.Drawing.Color.Black
        Me.txtZarubezhSchet.Location = New System.Drawing.Point(7, 19)
        Me.txtZarubezhSchet.Name = "txtZarubezhSchet"
        Me.txtZarubezhSchet.Size = New System.Drawing.Size(235, 20)
        Me.txtZarubezhSchet.TabIndex = 122
        Me.txtZarubezhSchet.Text = "Банк, СВИФТ, номер счёта"
        Me.txtZarubezhSchet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKodsInBank
        '
        Me.txtKodsInBank.BackColor = System.Drawing.Color.Silver
        Me.txtKodsInBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtKodsInBank.ForeColor = System.Drawing.Color.Black
        Me.txtKodsInBank.Location = New System.Drawing.Point(7, 43)
        Me.txtKodsInBank.Name = "txtKodsInBank"
        Me.txtKodsInBank.Size = New System.Drawing.Size(235, 21)
        Me.txtKodsInBank.TabIndex = 121
        Me.txtKodsInBank.Text = "Код страны банка-нерезидента"
        Me.txtKodsInBank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODS_IN_BANK
        '
        Me.cmbKODS_IN_BANK.Enabled = False
        Me.cmbKODS_IN_BANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKODS_IN_BANK.Location = New System.Drawing.Point(248, 43)
        Me.cmbKODS_IN_BANK.Name = "cmbKODS_IN_BANK"
        Me.cmbKODS_IN_BANK.Size = New System.Drawing.Size(81, 21)
        Me.cmbKODS_IN_BANK.TabIndex = 23
        '
        'cmbKodsInBank_CountryName
        '
        Me.cmbKodsInBank_CountryName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodsInBank_CountryName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodsInBank_CountryName.Enabled = False
        Me.cmbKodsInBank_CountryName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbKodsInBank_CountryName.Location = New System.Drawing.Point(335, 43)
        Me.cmbKodsInBank_CountryName.Name = "cmbKodsInBank_CountryName"
        Me.cmbKodsInBank_CountryName.Size = New System.Drawing.Size(446, 21)
        Me.cmbKodsInBank_CountryName.TabIndex = 24
        Me.cmbKodsInBank_CountryName.TabStop = False
        '
        'tabDop
        '
        Me.tabDop.BackColor = System.Drawing.SystemColors.Control
        Me.tabDop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDop.Controls.Add(Me.btnSelectVID_USLUG)
        Me.tabDop.Controls.Add(Me.tbNAME_USLUG)
        Me.tabDop.Controls.Add(Me.cmbVID_USLUG)
        Me.tabDop.Controls.Add(Me.Label20)
        Me.tabDop.Controls.Add(Me.gbTHIRD_PARTY)
        Me.tabDop.Controls.Add(Me.txtU_ISB_ID)
        Me.tabDop.Controls.Add(Me.btnPrim_Info)
        Me.tabDop.Controls.Add(Me.tbU_ISB_ID)
        Me.tabDop.Controls.Add(Me.Label85)
        Me.tabDop.Controls.Add(Me.Label65)
        Me.tabDop.Controls.Add(Me.tbD_OZHID)
        Me.tabDop.Controls.Add(Me.tbPRIM_BANK)
        Me.tabDop.Controls.Add(Me.Label4)
        Me.tabDop.Controls.Add(Me.Label8)
        Me.tabDop.Controls.Add(Me.tbD_AVANS)
        Me.tabDop.Controls.Add(Me.Label17)
        Me.tabDop.Controls.Add(Me.lbD_AVANS)
        Me.tabDop.Controls.Add(Me.tbPRIM_Full)
        Me.tabDop.Controls.Add(Me.tbPRIM)
        Me.tabDop.Location = New System.Drawing.Point(4, 25)
        Me.tabDop.Name = "tabDop"
        Me.tabDop.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDop.Size = New System.Drawing.Size(801, 477)
        Me.tabDop.TabIndex = 1
        Me.tabDop.Text = "2. Дополнительная информация"
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(432, 122)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 270
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'tbNAME_USLUG
        '
        Me.tbNAME_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAME_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAME_USLUG.Location = New System.Drawing.Point(464, 123)
        Me.tbNAME_USLUG.Name = "tbNAME_USLUG"
        Me.tbNAME_USLUG.ReadOnly = True
        Me.tbNAME_USLUG.Size = New System.Drawing.Size(329, 20)
        Me.tbNAME_USLUG.TabIndex = 269
        Me.tbNAME_USLUG.TabStop = False
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.DisplayMember = "KOD"
        Me.cmbVID_USLUG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(339, 123)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(87, 21)
        Me.cmbVID_USLUG.TabIndex = 7
        Me.cmbVID_USLUG.ValueMember = "KOD"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 123)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(327, 33)
        Me.Label20.TabIndex = 268
        Me.Label20.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.gbTHIRD_PARTY.Location = New System.Drawing.Point(6, 177)
        Me.gbTHIRD_PARTY.Name = "gbTHIRD_PARTY"
        Me.gbTHIRD_PARTY.Size = New System.Drawing.Size(787, 106)
        Me.gbTHIRD_PARTY.TabIndex = 8
        Me.gbTHIRD_PARTY.TabStop = False
        Me.gbTHIRD_PARTY.Text = "Сведения об осуществлении платежа третьим лицом (в пользу третьего лица)"
        '
        'tbTHIRD_PARTY_KODS_NAME
        '
        Me.tbTHIRD_PARTY_KODS_NAME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTHIRD_PARTY_KODS_NAME.Location = New System.Drawing.Point(363, 52)
        Me.tbTHIRD_PARTY_KODS_NAME.MaxLength = 0
        Me.tbTHIRD_PARTY_KODS_NAME.Name = "tbTHIRD_PARTY_KODS_NAME"
        Me.tbTHIRD_PARTY_KODS_NAME.ReadOnly = True
        Me.tbTHIRD_PARTY_KODS_NAME.Size = New System.Drawing.Size(416, 20)
        Me.tbTHIRD_PARTY_KODS_NAME.TabIndex = 13
        Me.tbTHIRD_PARTY_KODS_NAME.TabStop = False
        '
        'tbTHIRD_PARTY_KODS
        '
        Me.tbTHIRD_PARTY_KODS.Location = New System.Drawing.Point(263, 52)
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
        Me.btnFindThirdParty.Location = New System.Drawing.Point(725, 24)
        Me.btnFindThirdParty.Name = "btnFindThirdParty"
        Me.btnFindThirdParty.Size = New System.Drawing.Size(26, 23)
        Me.btnFindThirdParty.TabIndex = 10
        Me.btnFindThirdParty.TabStop = False
        '
        'txtTHIRD_PARTY
        '
        Me.txtTHIRD_PARTY.BackColor = System.Drawing.Color.Silver
        Me.txtTHIRD_PARTY.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTHIRD_PARTY.Location = New System.Drawing.Point(8, 25)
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
        Me.txtTHIRD_PARTY_KODS.Location = New System.Drawing.Point(8, 52)
        Me.txtTHIRD_PARTY_KODS.Name = "txtTHIRD_PARTY_KODS"
        Me.txtTHIRD_PARTY_KODS.Size = New System.Drawing.Size(249, 20)
        Me.txtTHIRD_PARTY_KODS.TabIndex = 102
        Me.txtTHIRD_PARTY_KODS.Text = "Код страны"
        Me.txtTHIRD_PARTY_KODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbTHIRD_PARTY_INN
        '
        Me.tbTHIRD_PARTY_INN.Location = New System.Drawing.Point(263, 78)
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
        Me.txtTHIRD_PARTY_INN.Location = New System.Drawing.Point(8, 78)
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
        Me.btnAddThirdParty.Location = New System.Drawing.Point(754, 24)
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
        Me.cmbTHIRD_PARTY.Location = New System.Drawing.Point(263, 25)
        Me.cmbTHIRD_PARTY.Name = "cmbTHIRD_PARTY"
        Me.cmbTHIRD_PARTY.Size = New System.Drawing.Size(457, 21)
        Me.cmbTHIRD_PARTY.TabIndex = 8
        Me.cmbTHIRD_PARTY.ValueMember = "THIRD_PARTY_ID"
        '
        'FrmOplata_VBKD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 550)
        Me.Controls.Add(Me.tabs)
        Me.Controls.Add(Me.tbD_SPR_PRED)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnExit)
        Me.Icon = My.Resources.Resources.ico_Oplata
        Me.MinimumSize = New System.Drawing.Size(722, 557)
        Me.Name = "FrmOplata_VBKD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Редактирование платежа из переводной ВБК"
        CType(Me.btnPrim_Info, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabs.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tabMain.PerformLayout()
        Me.gbZarubezhSchet.ResumeLayout(False)
        Me.gbZarubezhSchet.PerformLayout()
        Me.tabDop.ResumeLayout(False)
        Me.tabDop.PerformLayout()
        Me.gbTHIRD_PARTY.ResumeLayout(False)
        Me.gbTHIRD_PARTY.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
