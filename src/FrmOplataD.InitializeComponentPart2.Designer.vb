Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    'ПРИМЕЧАНИЕ: для запуска конструктора форм Windows Forms требуется следующая процедура
    'Ее можно изменить с помощью конструктора форм Windows Form.  
    'Не изменяйте ее с помощью редактора исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.Label19.Size = New System.Drawing.Size(240, 21)
        Me.Label19.TabIndex = 118
        Me.Label19.Text = "Детализация для кодов 35010 и 35020"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Location = New System.Drawing.Point(577, 304)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 20)
        Me.Label5.TabIndex = 100
        Me.Label5.Text = "Сумма"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALK
        '
        Me.cmbNameVALK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALK.Location = New System.Drawing.Point(341, 304)
        Me.cmbNameVALK.Name = "cmbNameVALK"
        Me.cmbNameVALK.Size = New System.Drawing.Size(229, 21)
        Me.cmbNameVALK.TabIndex = 27
        Me.cmbNameVALK.TabStop = False
        '
        'cmbVALK
        '
        Me.cmbVALK.Location = New System.Drawing.Point(254, 304)
        Me.cmbVALK.MaxLength = 3
        Me.cmbVALK.Name = "cmbVALK"
        Me.cmbVALK.Size = New System.Drawing.Size(81, 21)
        Me.cmbVALK.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Location = New System.Drawing.Point(8, 304)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(240, 21)
        Me.Label6.TabIndex = 97
        Me.Label6.Text = "Валюта контракта"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMP
        '
        Me.tbSUMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMP.Location = New System.Drawing.Point(648, 280)
        Me.tbSUMP.MaxLength = 20
        Me.tbSUMP.Name = "tbSUMP"
        Me.tbSUMP.Size = New System.Drawing.Size(186, 20)
        Me.tbSUMP.TabIndex = 25
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Location = New System.Drawing.Point(577, 280)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 20)
        Me.Label10.TabIndex = 95
        Me.Label10.Text = "Сумма"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbNameVALP
        '
        Me.cmbNameVALP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNameVALP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNameVALP.Location = New System.Drawing.Point(341, 280)
        Me.cmbNameVALP.Name = "cmbNameVALP"
        Me.cmbNameVALP.Size = New System.Drawing.Size(229, 21)
        Me.cmbNameVALP.TabIndex = 24
        Me.cmbNameVALP.TabStop = False
        '
        'cmbVALP
        '
        Me.cmbVALP.Location = New System.Drawing.Point(254, 280)
        Me.cmbVALP.MaxLength = 3
        Me.cmbVALP.Name = "cmbVALP"
        Me.cmbVALP.Size = New System.Drawing.Size(81, 21)
        Me.cmbVALP.TabIndex = 23
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Location = New System.Drawing.Point(8, 280)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(240, 21)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "Валюта платежа"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDIRECTION
        '
        Me.cmbDIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDIRECTION.Location = New System.Drawing.Point(254, 154)
        Me.cmbDIRECTION.Name = "cmbDIRECTION"
        Me.cmbDIRECTION.Size = New System.Drawing.Size(580, 21)
        Me.cmbDIRECTION.TabIndex = 13
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Silver
        Me.Label12.Location = New System.Drawing.Point(8, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(240, 21)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Признак (направление) платежа"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(648, 304)
        Me.tbSUMK.MaxLength = 20
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.Size = New System.Drawing.Size(186, 20)
        Me.tbSUMK.TabIndex = 28
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(254, 130)
        Me.cmbPS.MaxLength = 22
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(201, 21)
        Me.cmbPS.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(8, 130)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(240, 21)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Номер УК ( ПС )"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKODOP
        '
        Me.cmbKODOP.Location = New System.Drawing.Point(254, 178)
        Me.cmbKODOP.MaxLength = 5
        Me.cmbKODOP.Name = "cmbKODOP"
        Me.cmbKODOP.Size = New System.Drawing.Size(81, 21)
        Me.cmbKODOP.TabIndex = 14
        '
        'tbNPP
        '
        Me.tbNPP.Location = New System.Drawing.Point(254, 60)
        Me.tbNPP.MaxLength = 20
        Me.tbNPP.Name = "tbNPP"
        Me.tbNPP.Size = New System.Drawing.Size(104, 20)
        Me.tbNPP.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Silver
        Me.Label15.Location = New System.Drawing.Point(8, 178)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(240, 21)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "Код вида валютной операции"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 60)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(240, 20)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "Номер п/п платежа"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Location = New System.Drawing.Point(8, 486)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(240, 20)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Дата операции и номер референса"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REFER
        '
        Me.tbD_REFER.Location = New System.Drawing.Point(254, 486)
        Me.tbD_REFER.MaxLength = 10
        Me.tbD_REFER.Name = "tbD_REFER"
        Me.tbD_REFER.Size = New System.Drawing.Size(81, 20)
        Me.tbD_REFER.TabIndex = 38
        '
        'tbN_REFER
        '
        Me.tbN_REFER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_REFER.Location = New System.Drawing.Point(341, 486)
        Me.tbN_REFER.MaxLength = 100
        Me.tbN_REFER.Name = "tbN_REFER"
        Me.tbN_REFER.Size = New System.Drawing.Size(493, 20)
        Me.tbN_REFER.TabIndex = 39
        '
        'grbSchet
        '
        Me.grbSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbSchet.Controls.Add(Me.tbTypeSchet)
        Me.grbSchet.Controls.Add(Me.tbVALWSchet)
        Me.grbSchet.Controls.Add(Me.cmbNumSchet)
        Me.grbSchet.Controls.Add(Me.btnAddSCHET)
        Me.grbSchet.Controls.Add(Me.btnFindSchet)
        Me.grbSchet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbSchet.Location = New System.Drawing.Point(8, 233)
        Me.grbSchet.Name = "grbSchet"
        Me.grbSchet.Size = New System.Drawing.Size(826, 42)
        Me.grbSchet.TabIndex = 19
        Me.grbSchet.TabStop = False
        Me.grbSchet.Text = "Код валюты, вид и номер счёта в справочнике"
        '
        'tbTypeSchet
        '
        Me.tbTypeSchet.Location = New System.Drawing.Point(48, 17)
        Me.tbTypeSchet.MaxLength = 0
        Me.tbTypeSchet.Name = "tbTypeSchet"
        Me.tbTypeSchet.ReadOnly = True
        Me.tbTypeSchet.Size = New System.Drawing.Size(192, 20)
        Me.tbTypeSchet.TabIndex = 123
        Me.tbTypeSchet.TabStop = False
        '
        'tbVALWSchet
        '
        Me.tbVALWSchet.Location = New System.Drawing.Point(6, 17)
        Me.tbVALWSchet.MaxLength = 0
        Me.tbVALWSchet.Name = "tbVALWSchet"
        Me.tbVALWSchet.ReadOnly = True
        Me.tbVALWSchet.Size = New System.Drawing.Size(39, 20)
        Me.tbVALWSchet.TabIndex = 137
        Me.tbVALWSchet.TabStop = False
        '
        'cmbNumSchet
        '
        Me.cmbNumSchet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNumSchet.DisplayMember = "N_SCHET"
        Me.cmbNumSchet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumSchet.Location = New System.Drawing.Point(246, 17)
        Me.cmbNumSchet.MaxLength = 50
        Me.cmbNumSchet.Name = "cmbNumSchet"
        Me.cmbNumSchet.Size = New System.Drawing.Size(517, 21)
        Me.cmbNumSchet.TabIndex = 20
        Me.cmbNumSchet.ValueMember = "SCHET_ID"
        '
        'btnAddSCHET
        '
        Me.btnAddSCHET.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddSCHET.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddSCHET.Location = New System.Drawing.Point(795, 16)
        Me.btnAddSCHET.Name = "btnAddSCHET"
        Me.btnAddSCHET.Size = New System.Drawing.Size(26, 23)
        Me.btnAddSCHET.TabIndex = 21
        Me.btnAddSCHET.TabStop = False
        '
        'btnFindSchet
        '
        Me.btnFindSchet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindSchet.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindSchet.Location = New System.Drawing.Point(767, 16)
        Me.btnFindSchet.Name = "btnFindSchet"
        Me.btnFindSchet.Size = New System.Drawing.Size(26, 23)
        Me.btnFindSchet.TabIndex = 22
        Me.btnFindSchet.TabStop = False
        '
        'tabIN_PART
        '
        Me.tabIN_PART.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabIN_PART.Controls.Add(Me.gbTHIRD_PARTY)
        Me.tabIN_PART.Controls.Add(Me.gbIN_PART_BANK)
        Me.tabIN_PART.Controls.Add(Me.gbIN_PART)
        Me.tabIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabIN_PART.Location = New System.Drawing.Point(4, 76)
        Me.tabIN_PART.Name = "tabIN_PART"
        Me.tabIN_PART.Padding = New System.Windows.Forms.Padding(1)
        Me.tabIN_PART.Size = New System.Drawing.Size(858, 537)
        Me.tabIN_PART.TabIndex = 1
        Me.tabIN_PART.Text = "2. Сведения о получателе / плательщике  и  Сведения о третьем лице"
        Me.tabIN_PART.ToolTipText = "Сведения о получателе платежа (при списании) или сведения о плательщике  (при заче" & _
            "слении)"
        Me.tabIN_PART.Visible = False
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
        Me.gbTHIRD_PARTY.Location = New System.Drawing.Point(8, 346)
        Me.gbTHIRD_PARTY.Name = "gbTHIRD_PARTY"
        Me.gbTHIRD_PARTY.Size = New System.Drawing.Size(840, 160)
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
        Me.tbTHIRD_PARTY_KODS_NAME.Size = New System.Drawing.Size(469, 20)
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
        Me.btnFindThirdParty.Location = New System.Drawing.Point(778, 24)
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
        Me.TTKod402.SetToolTip(Me.tbTHIRD_PARTY_INN, "Указывается ИНН для резидентов (для физического лица-резидента и нерезидента   п" & _
                "ри наличии)")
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
        Me.TTKod402.SetToolTip(Me.txtTHIRD_PARTY_INN, "ИНН третьего лица (при наличии)")
        '
        'btnAddThirdParty
        '
        Me.btnAddThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddThirdParty.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddThirdParty.Location = New System.Drawing.Point(807, 24)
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
        Me.cmbTHIRD_PARTY.Size = New System.Drawing.Size(510, 21)
        Me.cmbTHIRD_PARTY.TabIndex = 8
        Me.cmbTHIRD_PARTY.ValueMember = "THIRD_PARTY_ID"
        '
        'gbIN_PART_BANK
        '
        Me.gbIN_PART_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbIN_PART_BANK.Controls.Add(Me.btnFindInPartBank)
        Me.gbIN_PART_BANK.Controls.Add(Me.cmbKODS_Name)
        Me.gbIN_PART_BANK.Controls.Add(Me.cmbKODS)
        Me.gbIN_PART_BANK.Controls.Add(Me.txtIN_PART_BANK)
        Me.gbIN_PART_BANK.Controls.Add(Me.txtKODS)
        Me.gbIN_PART_BANK.Controls.Add(Me.tbHP)
        Me.gbIN_PART_BANK.Controls.Add(Me.txtHP)
        Me.gbIN_PART_BANK.Controls.Add(Me.tbSWIFT)
        Me.gbIN_PART_BANK.Controls.Add(Me.txtSWIFT)
        Me.gbIN_PART_BANK.Controls.Add(Me.tbBIK)
        Me.gbIN_PART_BANK.Controls.Add(Me.txtBIK)
        Me.gbIN_PART_BANK.Controls.Add(Me.btnAddIN_PART_BANK)
        Me.gbIN_PART_BANK.Controls.Add(Me.cmbIN_PART_BANK)
        Me.gbIN_PART_BANK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbIN_PART_BANK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbIN_PART_BANK.Location = New System.Drawing.Point(8, 157)
        Me.gbIN_PART_BANK.Name = "gbIN_PART_BANK"
        Me.gbIN_PART_BANK.Size = New System.Drawing.Size(840, 160)
        Me.gbIN_PART_BANK.TabIndex = 7
        Me.gbIN_PART_BANK.TabStop = False
        Me.gbIN_PART_BANK.Text = "Сведения о банке получателя платежа (при списании) или сведения о банке плательщи" & _
            "ка (при зачислении)"
        '
        'btnFindInPartBank
        '
        Me.btnFindInPartBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindInPartBank.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindInPartBank.Location = New System.Drawing.Point(778, 24)
        Me.btnFindInPartBank.Name = "btnFindInPartBank"
        Me.btnFindInPartBank.Size = New System.Drawing.Size(26, 23)
        Me.btnFindInPartBank.TabIndex = 10
        '
        'cmbKODS_Name
        '
        Me.cmbKODS_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKODS_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKODS_Name.Location = New System.Drawing.Point(363, 130)
        Me.cmbKODS_Name.Name = "cmbKODS_Name"
        Me.cmbKODS_Name.Size = New System.Drawing.Size(469, 21)
        Me.cmbKODS_Name.TabIndex = 15
        Me.cmbKODS_Name.TabStop = False
        '
        'cmbKODS
        '
        Me.cmbKODS.Location = New System.Drawing.Point(263, 130)
        Me.cmbKODS.Name = "cmbKODS"
        Me.cmbKODS.Size = New System.Drawing.Size(94, 21)
        Me.cmbKODS.TabIndex = 14
        '
        'txtIN_PART_BANK
        '
        Me.txtIN_PART_BANK.BackColor = System.Drawing.Color.Silver
        Me.txtIN_PART_BANK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtIN_PART_BANK.Location = New System.Drawing.Point(8, 25)
        Me.txtIN_PART_BANK.Name = "txtIN_PART_BANK"
        Me.txtIN_PART_BANK.Size = New System.Drawing.Size(249, 21)
        Me.txtIN_PART_BANK.TabIndex = 104
        Me.txtIN_PART_BANK.Text = "Наименование банка"
        Me.txtIN_PART_BANK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKODS
        '
        Me.txtKODS.BackColor = System.Drawing.Color.Silver
        Me.txtKODS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtKODS.Location = New System.Drawing.Point(8, 130)
        Me.txtKODS.Name = "txtKODS"
        Me.txtKODS.Size = New System.Drawing.Size(249, 21)
        Me.txtKODS.TabIndex = 102
        Me.txtKODS.Text = "Код страны"
        Me.txtKODS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKod402.SetToolTip(Me.txtKODS, "При проведении расчётов с нерезидентами в наличной форме указывается код страны " & _
                "регистрации нерезидента")
        '
        'tbHP
        '
        Me.tbHP.Enabled = False
        Me.tbHP.Location = New System.Drawing.Point(263, 104)
        Me.tbHP.MaxLength = 2
        Me.tbHP.Name = "tbHP"
        Me.tbHP.Size = New System.Drawing.Size(195, 20)
        Me.tbHP.TabIndex = 13
        Me.TTKod402.SetToolTip(Me.tbHP, "Указывается для других банков-нерезидентов")
        '
        'txtHP
        '
        Me.txtHP.BackColor = System.Drawing.Color.Silver
        Me.txtHP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtHP.Location = New System.Drawing.Point(8, 104)
        Me.txtHP.Name = "txtHP"
        Me.txtHP.Size = New System.Drawing.Size(249, 20)
        Me.txtHP.TabIndex = 12
        Me.txtHP.Text = "Код ""НР"""
        Me.txtHP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKod402.SetToolTip(Me.txtHP, "Указывается для других банков-нерезидентов")
        '
        'tbSWIFT
        '
        Me.tbSWIFT.Enabled = False
        Me.tbSWIFT.Location = New System.Drawing.Point(263, 78)
        Me.tbSWIFT.MaxLength = 11
        Me.tbSWIFT.Name = "tbSWIFT"
        Me.tbSWIFT.Size = New System.Drawing.Size(195, 20)
        Me.tbSWIFT.TabIndex = 12
        Me.TTKod402.SetToolTip(Me.tbSWIFT, "Указывается код банка по справочнику СВИФТ для банка-нерезидента - участника сист" & _
                "емы СВИФТ")
        '
        'txtSWIFT
        '
        Me.txtSWIFT.BackColor = System.Drawing.Color.Silver
        Me.txtSWIFT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSWIFT.Location = New System.Drawing.Point(8, 78)
        Me.txtSWIFT.Name = "txtSWIFT"
        Me.txtSWIFT.Size = New System.Drawing.Size(249, 20)
        Me.txtSWIFT.TabIndex = 8
        Me.txtSWIFT.Text = "Код СВИФТ"
        Me.txtSWIFT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKod402.SetToolTip(Me.txtSWIFT, "Указывается код банка по справочнику СВИФТ для банка-нерезидента - участника сист" & _
                "емы СВИФТ")
        '
        'tbBIK
        '
        Me.tbBIK.Enabled = False
        Me.tbBIK.Location = New System.Drawing.Point(263, 52)
        Me.tbBIK.MaxLength = 9
        Me.tbBIK.Name = "tbBIK"
        Me.tbBIK.Size = New System.Drawing.Size(195, 20)
        Me.tbBIK.TabIndex = 11
        Me.TTKod402.SetToolTip(Me.tbBIK, "Указывается для уполномоченных банков")
        '
        'txtBIK
        '
        Me.txtBIK.BackColor = System.Drawing.Color.Silver
        Me.txtBIK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtBIK.Location = New System.Drawing.Point(8, 52)
        Me.txtBIK.Name = "txtBIK"
        Me.txtBIK.Size = New System.Drawing.Size(249, 20)
        Me.txtBIK.TabIndex = 6
        Me.txtBIK.Text = "БИК"
        Me.txtBIK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKod402.SetToolTip(Me.txtBIK, "Указывается для уполномоченных банков")
        '
        'btnAddIN_PART_BANK
        '
        Me.btnAddIN_PART_BANK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddIN_PART_BANK.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddIN_PART_BANK.Location = New System.Drawing.Point(807, 24)
        Me.btnAddIN_PART_BANK.Name = "btnAddIN_PART_BANK"
        Me.btnAddIN_PART_BANK.Size = New System.Drawing.Size(26, 23)
        Me.btnAddIN_PART_BANK.TabIndex = 9
        '
        'cmbIN_PART_BANK
        '
        Me.cmbIN_PART_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbIN_PART_BANK.DisplayMember = "NAMEB"
        Me.cmbIN_PART_BANK.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIN_PART_BANK.ItemHeight = 13
        Me.cmbIN_PART_BANK.Location = New System.Drawing.Point(263, 25)
        Me.cmbIN_PART_BANK.Name = "cmbIN_PART_BANK"
        Me.cmbIN_PART_BANK.Size = New System.Drawing.Size(510, 21)
        Me.cmbIN_PART_BANK.TabIndex = 8
        Me.cmbIN_PART_BANK.ValueMember = "IN_PART_BANK_ID"
        '
        'gbIN_PART
        '
        Me.gbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbIN_PART.Controls.Add(Me.btnFindInPartner)
        Me.gbIN_PART.Controls.Add(Me.tbNameSTR_IN_PART)
        Me.gbIN_PART.Controls.Add(Me.tbKODS_IN_PART)
        Me.gbIN_PART.Controls.Add(Me.Label33)
        Me.gbIN_PART.Controls.Add(Me.Label26)
        Me.gbIN_PART.Controls.Add(Me.tbIN_PART_INN)
        Me.gbIN_PART.Controls.Add(Me.Label3)
        Me.gbIN_PART.Controls.Add(Me.btnAddInPartner)
        Me.gbIN_PART.Controls.Add(Me.cmbListInPartner)
        Me.gbIN_PART.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbIN_PART.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbIN_PART.Location = New System.Drawing.Point(8, 20)
        Me.gbIN_PART.Name = "gbIN_PART"
        Me.gbIN_PART.Size = New System.Drawing.Size(840, 108)
        Me.gbIN_PART.TabIndex = 0
        Me.gbIN_PART.TabStop = False
        Me.gbIN_PART.Text = "Сведения о получателе платежа (при списании) или сведения о плательщике (при зачи" & _
            "слении)"
        '
        'btnFindInPartner
        '
        Me.btnFindInPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindInPartner.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindInPartner.Location = New System.Drawing.Point(778, 25)
        Me.btnFindInPartner.Name = "btnFindInPartner"
        Me.btnFindInPartner.Size = New System.Drawing.Size(26, 23)
        Me.btnFindInPartner.TabIndex = 3
        '
        'tbNameSTR_IN_PART
        '
        Me.tbNameSTR_IN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameSTR_IN_PART.Enabled = False
        Me.tbNameSTR_IN_PART.Location = New System.Drawing.Point(363, 79)
        Me.tbNameSTR_IN_PART.MaxLength = 0
        Me.tbNameSTR_IN_PART.Name = "tbNameSTR_IN_PART"
        Me.tbNameSTR_IN_PART.Size = New System.Drawing.Size(469, 20)
        Me.tbNameSTR_IN_PART.TabIndex = 6
        '
        'tbKODS_IN_PART
        '
        Me.tbKODS_IN_PART.Enabled = False
        Me.tbKODS_IN_PART.Location = New System.Drawing.Point(263, 79)
        Me.tbKODS_IN_PART.MaxLength = 0
        Me.tbKODS_IN_PART.Name = "tbKODS_IN_PART"
        Me.tbKODS_IN_PART.Size = New System.Drawing.Size(94, 20)
        Me.tbKODS_IN_PART.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 79)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(249, 20)
        Me.Label33.TabIndex = 108
        Me.Label33.Text = "Код страны"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 26)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(249, 21)
        Me.Label26.TabIndex = 105
        Me.Label26.Text = "Наименование нерезидента"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbIN_PART_INN
        '
        Me.tbIN_PART_INN.Enabled = False
        Me.tbIN_PART_INN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbIN_PART_INN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbIN_PART_INN.Location = New System.Drawing.Point(263, 53)
        Me.tbIN_PART_INN.MaxLength = 12
        Me.tbIN_PART_INN.Name = "tbIN_PART_INN"
        Me.tbIN_PART_INN.Size = New System.Drawing.Size(195, 20)
        Me.tbIN_PART_INN.TabIndex = 4
        Me.TTKod402.SetToolTip(Me.tbIN_PART_INN, "Указывается ИНН при его наличии в расчётном документе")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "ИНН"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKod402.SetToolTip(Me.Label3, "Указывается ИНН при его наличии в расчётном документе")
        '
        'btnAddInPartner
        '
        Me.btnAddInPartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddInPartner.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddInPartner.Location = New System.Drawing.Point(807, 25)
        Me.btnAddInPartner.Name = "btnAddInPartner"
        Me.btnAddInPartner.Size = New System.Drawing.Size(26, 23)
        Me.btnAddInPartner.TabIndex = 2
        '
        'cmbListInPartner
        '
        Me.cmbListInPartner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbListInPartner.DisplayMember = "NAMEP"
        Me.cmbListInPartner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListInPartner.ItemHeight = 13
        Me.cmbListInPartner.Location = New System.Drawing.Point(263, 26)
        Me.cmbListInPartner.Name = "cmbListInPartner"
        Me.cmbListInPartner.Size = New System.Drawing.Size(510, 21)
        Me.cmbListInPartner.TabIndex = 1
        Me.cmbListInPartner.ValueMember = "PARTNER_ID"
        '
        'tabUSLUGI
        '
        Me.tabUSLUGI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabUSLUGI.Controls.Add(Me.tb)
        Me.tabUSLUGI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabUSLUGI.Location = New System.Drawing.Point(4, 76)
        Me.tabUSLUGI.Name = "tabUSLUGI"
        Me.tabUSLUGI.Size = New System.Drawing.Size(858, 537)
        Me.tabUSLUGI.TabIndex = 0
        Me.tabUSLUGI.Text = "3. Сведения о расчётах за выполнение работ, оказание услуг, передачу информации.." & _
            "."
        Me.tabUSLUGI.ToolTipText = "Сведения о расчётах за выполнение работ, оказание услуг, передачу информации..."
        '
        'tb
        '
        Me.tb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb.Controls.Add(Me.btnClear)
        Me.tb.Controls.Add(Me.tbKOD_VAL)
        Me.tb.Controls.Add(Me.GroupBox12)
        Me.tb.Controls.Add(Me.btnSelectF402_KODOP)
        Me.tb.Controls.Add(Me.cmbF402_KODOP)
        Me.tb.Controls.Add(Me.Label32)
        Me.tb.Controls.Add(Me.btnFillFromTabInPart)
        Me.tb.Controls.Add(Me.btnSelectVID_USLUG)
        Me.tb.Controls.Add(Me.btnFillFromTabOPLATA)
        Me.tb.Controls.Add(Me.tbSUM_VAL)
        Me.tb.Controls.Add(Me.Label36)
        Me.tb.Controls.Add(Me.Label35)
        Me.tb.Controls.Add(Me.tbD_VAL)
        Me.tb.Controls.Add(Me.Label34)
        Me.tb.Controls.Add(Me.cmbVID_DIRECTION)
        Me.tb.Controls.Add(Me.Label18)
        Me.tb.Controls.Add(Me.cmbVID_USLUG)
        Me.tb.Controls.Add(Me.Label8)
        Me.tb.Controls.Add(Me.GroupBox9)
        Me.tb.Controls.Add(Me.CmbKOD_IO_USLUG)
        Me.tb.Location = New System.Drawing.Point(8, -5)
        Me.tb.Name = "tb"
        Me.tb.Size = New System.Drawing.Size(840, 520)
        Me.tb.TabIndex = 0
        Me.tb.TabStop = False
        '
        'tbKOD_VAL
        '
        Me.tbKOD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKOD_VAL.Location = New System.Drawing.Point(237, 86)
        Me.tbKOD_VAL.Name = "tbKOD_VAL"
        Me.tbKOD_VAL.ReadOnly = True
        Me.tbKOD_VAL.Size = New System.Drawing.Size(59, 20)
        Me.tbKOD_VAL.TabIndex = 6
        Me.tbKOD_VAL.TabStop = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.tbKODOP_FIRST)
        Me.GroupBox12.Controls.Add(Me.cmbKODOP_FIRST)
        Me.GroupBox12.Controls.Add(Me.Label83)
        Me.GroupBox12.Controls.Add(Me.Label37)
        Me.GroupBox12.Controls.Add(Me.tbD_REFER_FIRST)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.cmbVID_DIRECTION_FIRST)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(8, 124)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(824, 117)
        Me.GroupBox12.TabIndex = 8
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Информация о первоначальном платеже при возврате денежных средств"
        '
        'tbKODOP_FIRST
        '
        Me.tbKODOP_FIRST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKODOP_FIRST.Location = New System.Drawing.Point(499, 68)
        Me.tbKODOP_FIRST.MaxLength = 0
        Me.tbKODOP_FIRST.Name = "tbKODOP_FIRST"
        Me.tbKODOP_FIRST.ReadOnly = True
        Me.tbKODOP_FIRST.Size = New System.Drawing.Size(319, 20)
        Me.tbKODOP_FIRST.TabIndex = 12
        Me.tbKODOP_FIRST.TabStop = False
        '
        'cmbKODOP_FIRST
        '
        Me.cmbKODOP_FIRST.Location = New System.Drawing.Point(404, 68)
        Me.cmbKODOP_FIRST.MaxLength = 5
        Me.cmbKODOP_FIRST.Name = "cmbKODOP_FIRST"
        Me.cmbKODOP_FIRST.Size = New System.Drawing.Size(89, 21)
        Me.cmbKODOP_FIRST.TabIndex = 11
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.Silver
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(6, 68)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(392, 21)
        Me.Label83.TabIndex = 123
        Me.Label83.Text = "Код вида валютной операции первоначального платежа"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(6, 19)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(600, 20)
        Me.Label37.TabIndex = 121
        Me.Label37.Text = "Дата первоначального платежа "
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REFER_FIRST
        '
        Me.tbD_REFER_FIRST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_REFER_FIRST.Enabled = False
        Me.tbD_REFER_FIRST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REFER_FIRST.Location = New System.Drawing.Point(612, 19)
        Me.tbD_REFER_FIRST.MaxLength = 10
        Me.tbD_REFER_FIRST.Name = "tbD_REFER_FIRST"
        Me.tbD_REFER_FIRST.Size = New System.Drawing.Size(206, 20)
        Me.tbD_REFER_FIRST.TabIndex = 9
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(6, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(600, 21)
        Me.Label38.TabIndex = 122
        Me.Label38.Text = "Направление первоначального платежа "
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_DIRECTION_FIRST
        '
        Me.cmbVID_DIRECTION_FIRST.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_DIRECTION_FIRST.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVID_DIRECTION_FIRST.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_DIRECTION_FIRST.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbVID_DIRECTION_FIRST.Location = New System.Drawing.Point(612, 43)
        Me.cmbVID_DIRECTION_FIRST.Name = "cmbVID_DIRECTION_FIRST"
        Me.cmbVID_DIRECTION_FIRST.Size = New System.Drawing.Size(206, 21)
        Me.cmbVID_DIRECTION_FIRST.TabIndex = 10
        '
        'btnSelectF402_KODOP
        '
        Me.btnSelectF402_KODOP.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectF402_KODOP.Location = New System.Drawing.Point(807, 9)
        Me.btnSelectF402_KODOP.Name = "btnSelectF402_KODOP"
        Me.btnSelectF402_KODOP.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectF402_KODOP.TabIndex = 3
        Me.btnSelectF402_KODOP.TabStop = False
        '
        'cmbF402_KODOP
        '
        Me.cmbF402_KODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbF402_KODOP.Location = New System.Drawing.Point(724, 10)
        Me.cmbF402_KODOP.MaxLength = 3
        Me.cmbF402_KODOP.Name = "cmbF402_KODOP"
        Me.cmbF402_KODOP.Size = New System.Drawing.Size(77, 21)
        Me.cmbF402_KODOP.TabIndex = 2
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label32.Location = New System.Drawing.Point(538, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(180, 21)
        Me.Label32.TabIndex = 131
        Me.Label32.Text = "Код вида операции"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFillFromTabInPart
        '
        Me.btnFillFromTabInPart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFillFromTabInPart.Enabled = False
        Me.btnFillFromTabInPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFillFromTabInPart.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnFillFromTabInPart.Location = New System.Drawing.Point(255, 491)
        Me.btnFillFromTabInPart.Name = "btnFillFromTabInPart"
        Me.btnFillFromTabInPart.Size = New System.Drawing.Size(316, 23)
        Me.btnFillFromTabInPart.TabIndex = 25
        Me.btnFillFromTabInPart.TabStop = False
        Me.btnFillFromTabInPart.Text = "Заполнить из ""2. Сведения о получателе (плательщике)"""
        '
        'btnSelectVID_USLUG
        '
        Me.btnSelectVID_USLUG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnSelectVID_USLUG.Location = New System.Drawing.Point(504, 9)
        Me.btnSelectVID_USLUG.Name = "btnSelectVID_USLUG"
        Me.btnSelectVID_USLUG.Size = New System.Drawing.Size(26, 23)
        Me.btnSelectVID_USLUG.TabIndex = 1
        Me.btnSelectVID_USLUG.TabStop = False
        '
        'btnFillFromTabOPLATA
        '
        Me.btnFillFromTabOPLATA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFillFromTabOPLATA.Enabled = False
        Me.btnFillFromTabOPLATA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFillFromTabOPLATA.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnFillFromTabOPLATA.Location = New System.Drawing.Point(11, 491)
        Me.btnFillFromTabOPLATA.Name = "btnFillFromTabOPLATA"
        Me.btnFillFromTabOPLATA.Size = New System.Drawing.Size(240, 23)
        Me.btnFillFromTabOPLATA.TabIndex = 24
        Me.btnFillFromTabOPLATA.TabStop = False
        Me.btnFillFromTabOPLATA.Text = "Заполнить из ""1. 0сновная информация"""
        '
        'tbSUM_VAL
        '
        Me.tbSUM_VAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbSUM_VAL.Location = New System.Drawing.Point(620, 86)
        Me.tbSUM_VAL.MaxLength = 20
        Me.tbSUM_VAL.Name = "tbSUM_VAL"
        Me.tbSUM_VAL.Size = New System.Drawing.Size(212, 20)
        Me.tbSUM_VAL.TabIndex = 7
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(302, 86)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(312, 20)
        Me.Label36.TabIndex = 120
        Me.Label36.Text = "Сумма в валюте корреспондентского счёта"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 86)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(222, 20)
        Me.Label35.TabIndex = 119
        Me.Label35.Text = "Валюта корреспондентского счёта"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_VAL
        '
        Me.tbD_VAL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_VAL.Location = New System.Drawing.Point(620, 35)
        Me.tbD_VAL.MaxLength = 10
        Me.tbD_VAL.Name = "tbD_VAL"
        Me.tbD_VAL.Size = New System.Drawing.Size(212, 20)
        Me.tbD_VAL.TabIndex = 4
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.Location = New System.Drawing.Point(8, 35)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(606, 20)
        Me.Label34.TabIndex = 118
        Me.Label34.Text = "Дата валютирования (дата зачисления (списания) денежных средств на корреспондентс" & _
            "кий счёт)"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_DIRECTION
        '
        Me.cmbVID_DIRECTION.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVID_DIRECTION.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVID_DIRECTION.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_DIRECTION.Items.AddRange(New Object() {"1 - ЗАЧИСЛЕНИЕ", "2 - СПИСАНИЕ"})
        Me.cmbVID_DIRECTION.Location = New System.Drawing.Point(620, 60)
        Me.cmbVID_DIRECTION.Name = "cmbVID_DIRECTION"
        Me.cmbVID_DIRECTION.Size = New System.Drawing.Size(212, 21)
        Me.cmbVID_DIRECTION.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 60)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(606, 21)
        Me.Label18.TabIndex = 89
        Me.Label18.Text = "Направление платежа"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbVID_USLUG
        '
        Me.cmbVID_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbVID_USLUG.Location = New System.Drawing.Point(412, 10)
        Me.cmbVID_USLUG.Name = "cmbVID_USLUG"
        Me.cmbVID_USLUG.Size = New System.Drawing.Size(87, 21)
        Me.cmbVID_USLUG.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(398, 21)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "Код вида работ, услуг, операций неторгового характера "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.cmbPRIM_NAMES_DOLG)
        Me.GroupBox9.Controls.Add(Me.cmbPRIM_KODS_DOLG)
        Me.GroupBox9.Controls.Add(Me.Label39)
        Me.GroupBox9.Controls.Add(Me.tbPRIM_INN_DOLG)
        Me.GroupBox9.Controls.Add(Me.Label79)
        Me.GroupBox9.Controls.Add(Me.tbPRIM2)
        Me.GroupBox9.Controls.Add(Me.lbF402_DOP_INFO_1)
        Me.GroupBox9.Controls.Add(Me.tbPRIM1)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.lbF402_DOP_INFO_2)
        Me.GroupBox9.Controls.Add(Me.tbPRIM_USL)
        Me.GroupBox9.Controls.Add(Me.lbPRIM402)
        Me.GroupBox9.Controls.Add(Me.cmbPRIM_NAMES)
        Me.GroupBox9.Controls.Add(Me.tbBIK_UPOLNOMB)
        Me.GroupBox9.Controls.Add(Me.cmbPRIM_KODS)
        Me.GroupBox9.Controls.Add(Me.Label44)
        Me.GroupBox9.Controls.Add(Me.LbKSTR)
        Me.GroupBox9.Controls.Add(Me.tbPRIM_IN_PART_BANK_USLUG)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 228)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(826, 260)
        Me.GroupBox9.TabIndex = 13
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Дополнительная информация об операции"
        '
        'cmbPRIM_NAMES_DOLG
        '
        Me.cmbPRIM_NAMES_DOLG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIM_NAMES_DOLG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIM_NAMES_DOLG.Enabled = False
        Me.cmbPRIM_NAMES_DOLG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPRIM_NAMES_DOLG.Location = New System.Drawing.Point(575, 184)
        Me.cmbPRIM_NAMES_DOLG.Name = "cmbPRIM_NAMES_DOLG"
        Me.cmbPRIM_NAMES_DOLG.Size = New System.Drawing.Size(245, 21)
        Me.cmbPRIM_NAMES_DOLG.TabIndex = 22
        Me.cmbPRIM_NAMES_DOLG.TabStop = False
        '
        'cmbPRIM_KODS_DOLG
        '
        Me.cmbPRIM_KODS_DOLG.Enabled = False
        Me.cmbPRIM_KODS_DOLG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPRIM_KODS_DOLG.Location = New System.Drawing.Point(505, 184)
        Me.cmbPRIM_KODS_DOLG.Name = "cmbPRIM_KODS_DOLG"
        Me.cmbPRIM_KODS_DOLG.Size = New System.Drawing.Size(64, 21)
        Me.cmbPRIM_KODS_DOLG.TabIndex = 21
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(6, 184)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(493, 21)
        Me.Label39.TabIndex = 135
        Me.Label39.Text = "Код страны местонахождения должника (кредитора) нерезидента "
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_INN_DOLG
        '
        Me.tbPRIM_INN_DOLG.Enabled = False
        Me.tbPRIM_INN_DOLG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbPRIM_INN_DOLG.Location = New System.Drawing.Point(505, 209)
        Me.tbPRIM_INN_DOLG.MaxLength = 12
        Me.tbPRIM_INN_DOLG.Name = "tbPRIM_INN_DOLG"
        Me.tbPRIM_INN_DOLG.Size = New System.Drawing.Size(315, 20)
        Me.tbPRIM_INN_DOLG.TabIndex = 23
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.Silver
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label79.Location = New System.Drawing.Point(6, 209)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(493, 20)
        Me.Label79.TabIndex = 134
        Me.Label79.Text = "ИНН должника (кредитора) резидента"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM2
        '
        Me.tbPRIM2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM2.Enabled = False
        Me.tbPRIM2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM2.Location = New System.Drawing.Point(434, 109)
        Me.tbPRIM2.MaxLength = 300
        Me.tbPRIM2.Name = "tbPRIM2"
        Me.tbPRIM2.Size = New System.Drawing.Size(386, 20)
        Me.tbPRIM2.TabIndex = 17
        '
        'lbF402_DOP_INFO_1
        '
        Me.lbF402_DOP_INFO_1.BackColor = System.Drawing.Color.Silver
        Me.lbF402_DOP_INFO_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbF402_DOP_INFO_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbF402_DOP_INFO_1.Location = New System.Drawing.Point(6, 75)
        Me.lbF402_DOP_INFO_1.Name = "lbF402_DOP_INFO_1"
        Me.lbF402_DOP_INFO_1.Size = New System.Drawing.Size(422, 29)
        Me.lbF402_DOP_INFO_1.TabIndex = 124
        Me.lbF402_DOP_INFO_1.Text = "Примечание"
        Me.lbF402_DOP_INFO_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM1
        '
        Me.tbPRIM1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM1.Enabled = False
        Me.tbPRIM1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM1.Location = New System.Drawing.Point(434, 75)
        Me.tbPRIM1.MaxLength = 300
        Me.tbPRIM1.Name = "tbPRIM1"
        Me.tbPRIM1.Size = New System.Drawing.Size(386, 20)
        Me.tbPRIM1.TabIndex = 16
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(600, 20)
        Me.Label27.TabIndex = 117
        Me.Label27.Text = "БИК уполномоченного Банка, в котором открыт корреспондентский счёт иностранного б" & _
            "анка"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbF402_DOP_INFO_2
        '
        Me.lbF402_DOP_INFO_2.BackColor = System.Drawing.Color.Silver
        Me.lbF402_DOP_INFO_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbF402_DOP_INFO_2.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub
End Class
