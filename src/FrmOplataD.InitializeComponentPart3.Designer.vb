Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.lbF402_DOP_INFO_2.Location = New System.Drawing.Point(6, 109)
        Me.lbF402_DOP_INFO_2.Name = "lbF402_DOP_INFO_2"
        Me.lbF402_DOP_INFO_2.Size = New System.Drawing.Size(422, 20)
        Me.lbF402_DOP_INFO_2.TabIndex = 125
        Me.lbF402_DOP_INFO_2.Text = "Примечание"
        Me.lbF402_DOP_INFO_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_USL
        '
        Me.tbPRIM_USL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_USL.Enabled = False
        Me.tbPRIM_USL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM_USL.Location = New System.Drawing.Point(434, 134)
        Me.tbPRIM_USL.MaxLength = 500
        Me.tbPRIM_USL.Name = "tbPRIM_USL"
        Me.tbPRIM_USL.Size = New System.Drawing.Size(386, 20)
        Me.tbPRIM_USL.TabIndex = 18
        '
        'lbPRIM402
        '
        Me.lbPRIM402.BackColor = System.Drawing.Color.Silver
        Me.lbPRIM402.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPRIM402.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPRIM402.Location = New System.Drawing.Point(6, 134)
        Me.lbPRIM402.Name = "lbPRIM402"
        Me.lbPRIM402.Size = New System.Drawing.Size(422, 20)
        Me.lbPRIM402.TabIndex = 123
        Me.lbPRIM402.Text = "Примечание"
        Me.lbPRIM402.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPRIM_NAMES
        '
        Me.cmbPRIM_NAMES.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPRIM_NAMES.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPRIM_NAMES.Enabled = False
        Me.cmbPRIM_NAMES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPRIM_NAMES.Location = New System.Drawing.Point(575, 159)
        Me.cmbPRIM_NAMES.Name = "cmbPRIM_NAMES"
        Me.cmbPRIM_NAMES.Size = New System.Drawing.Size(245, 21)
        Me.cmbPRIM_NAMES.TabIndex = 20
        Me.cmbPRIM_NAMES.TabStop = False
        '
        'tbBIK_UPOLNOMB
        '
        Me.tbBIK_UPOLNOMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbBIK_UPOLNOMB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbBIK_UPOLNOMB.Location = New System.Drawing.Point(612, 15)
        Me.tbBIK_UPOLNOMB.MaxLength = 9
        Me.tbBIK_UPOLNOMB.Name = "tbBIK_UPOLNOMB"
        Me.tbBIK_UPOLNOMB.Size = New System.Drawing.Size(208, 20)
        Me.tbBIK_UPOLNOMB.TabIndex = 14
        '
        'cmbPRIM_KODS
        '
        Me.cmbPRIM_KODS.Enabled = False
        Me.cmbPRIM_KODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbPRIM_KODS.Location = New System.Drawing.Point(505, 159)
        Me.cmbPRIM_KODS.Name = "cmbPRIM_KODS"
        Me.cmbPRIM_KODS.Size = New System.Drawing.Size(64, 21)
        Me.cmbPRIM_KODS.TabIndex = 19
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(6, 40)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(422, 29)
        Me.Label44.TabIndex = 127
        Me.Label44.Text = "Наименование иностранного банка," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "обслуживающего к" & _
            "онтрагента - нерезидента"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbKSTR
        '
        Me.LbKSTR.BackColor = System.Drawing.Color.Silver
        Me.LbKSTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbKSTR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbKSTR.Location = New System.Drawing.Point(6, 159)
        Me.LbKSTR.Name = "LbKSTR"
        Me.LbKSTR.Size = New System.Drawing.Size(493, 21)
        Me.LbKSTR.TabIndex = 133
        Me.LbKSTR.Text = "Код страны, на территории которой осуществлялась покупка (продажа) товара"
        Me.LbKSTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM_IN_PART_BANK_USLUG
        '
        Me.tbPRIM_IN_PART_BANK_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_IN_PART_BANK_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPRIM_IN_PART_BANK_USLUG.Location = New System.Drawing.Point(434, 40)
        Me.tbPRIM_IN_PART_BANK_USLUG.MaxLength = 150
        Me.tbPRIM_IN_PART_BANK_USLUG.Name = "tbPRIM_IN_PART_BANK_USLUG"
        Me.tbPRIM_IN_PART_BANK_USLUG.Size = New System.Drawing.Size(386, 20)
        Me.tbPRIM_IN_PART_BANK_USLUG.TabIndex = 15
        '
        'CmbKOD_IO_USLUG
        '
        Me.CmbKOD_IO_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmbKOD_IO_USLUG.Enabled = False
        Me.CmbKOD_IO_USLUG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.CmbKOD_IO_USLUG.Location = New System.Drawing.Point(8, 376)
        Me.CmbKOD_IO_USLUG.MaxLength = 3
        Me.CmbKOD_IO_USLUG.Name = "CmbKOD_IO_USLUG"
        Me.CmbKOD_IO_USLUG.Size = New System.Drawing.Size(202, 21)
        Me.CmbKOD_IO_USLUG.TabIndex = 129
        Me.CmbKOD_IO_USLUG.Visible = False
        '
        'tabDOGOVOR
        '
        Me.tabDOGOVOR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDOGOVOR.Controls.Add(Me.GroupBox1)
        Me.tabDOGOVOR.Location = New System.Drawing.Point(4, 76)
        Me.tabDOGOVOR.Name = "tabDOGOVOR"
        Me.tabDOGOVOR.Size = New System.Drawing.Size(858, 537)
        Me.tabDOGOVOR.TabIndex = 5
        Me.tabDOGOVOR.Text = "4. Информация о Контракте (Договоре)"
        Me.tabDOGOVOR.ToolTipText = "Информация о Контракте (Договоре)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.chkF1_R3_G9)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.chkCHECK_321P)
        Me.GroupBox1.Controls.Add(Me.Label58)
        Me.GroupBox1.Controls.Add(Me.tbIN_PART_BANK)
        Me.GroupBox1.Controls.Add(Me.Label56)
        Me.GroupBox1.Controls.Add(Me.BtnClrDogovor)
        Me.GroupBox1.Controls.Add(Me.tbN_PS)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.tbVID_USLUG)
        Me.GroupBox1.Controls.Add(Me.Label82)
        Me.GroupBox1.Controls.Add(Me.tbN_KONTR)
        Me.GroupBox1.Controls.Add(Me.tbD_END)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.tbD_BEGIN)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.tbNameValw)
        Me.GroupBox1.Controls.Add(Me.tbSUM)
        Me.GroupBox1.Controls.Add(Me.tbKVALW)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.tbIN_PART)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.tbVID_KONTR)
        Me.GroupBox1.Controls.Add(Me.Label46)
        Me.GroupBox1.Controls.Add(Me.tbN_DOPSOGL)
        Me.GroupBox1.Controls.Add(Me.btnFindDogovor)
        Me.GroupBox1.Controls.Add(Me.tbD_DOPSOGL)
        Me.GroupBox1.Controls.Add(Me.tbD_KONTR)
        Me.GroupBox1.Controls.Add(Me.Label59)
        Me.GroupBox1.Controls.Add(Me.Label88)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(842, 416)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.tbD_KONTR_OTHER)
        Me.GroupBox10.Controls.Add(Me.Label74)
        Me.GroupBox10.Controls.Add(Me.Label52)
        Me.GroupBox10.Controls.Add(Me.tbN_KONTR_OTHER)
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(6, 358)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(829, 52)
        Me.GroupBox10.TabIndex = 89
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Идентификация непаспортизируемых валютных операций на иной документ"
        '
        'tbD_KONTR_OTHER
        '
        Me.tbD_KONTR_OTHER.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR_OTHER.Location = New System.Drawing.Point(743, 20)
        Me.tbD_KONTR_OTHER.MaxLength = 10
        Me.tbD_KONTR_OTHER.Name = "tbD_KONTR_OTHER"
        Me.tbD_KONTR_OTHER.Size = New System.Drawing.Size(80, 20)
        Me.tbD_KONTR_OTHER.TabIndex = 84
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.BackColor = System.Drawing.Color.Silver
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(570, 20)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(167, 20)
        Me.Label74.TabIndex = 83
        Me.Label74.Text = "Дата иного документа"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(6, 20)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(218, 20)
        Me.Label52.TabIndex = 81
        Me.Label52.Text = "Номер иного документа"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR_OTHER
        '
        Me.tbN_KONTR_OTHER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR_OTHER.Location = New System.Drawing.Point(230, 20)
        Me.tbN_KONTR_OTHER.MaxLength = 500
        Me.tbN_KONTR_OTHER.Name = "tbN_KONTR_OTHER"
        Me.tbN_KONTR_OTHER.Size = New System.Drawing.Size(334, 20)
        Me.tbN_KONTR_OTHER.TabIndex = 82
        '
        'chkF1_R3_G9
        '
        Me.chkF1_R3_G9.Enabled = False
        Me.chkF1_R3_G9.Location = New System.Drawing.Point(502, 330)
        Me.chkF1_R3_G9.Name = "chkF1_R3_G9"
        Me.chkF1_R3_G9.Size = New System.Drawing.Size(13, 20)
        Me.chkF1_R3_G9.TabIndex = 88
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.Location = New System.Drawing.Point(8, 329)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(488, 21)
        Me.Label31.TabIndex = 87
        Me.Label31.Text = "Ввоз \ вывоз товаров 16,17,19 разделов Товарной номенклатуры ВЭД"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCHECK_321P
        '
        Me.chkCHECK_321P.Enabled = False
        Me.chkCHECK_321P.Location = New System.Drawing.Point(502, 304)
        Me.chkCHECK_321P.Name = "chkCHECK_321P"
        Me.chkCHECK_321P.Size = New System.Drawing.Size(16, 20)
        Me.chkCHECK_321P.TabIndex = 86
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.Color.Silver
        Me.Label58.Location = New System.Drawing.Point(8, 304)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(488, 20)
        Me.Label58.TabIndex = 85
        Me.Label58.Text = "Контракт (Договор) находится под особым контролем"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbIN_PART_BANK
        '
        Me.tbIN_PART_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbIN_PART_BANK.Location = New System.Drawing.Point(236, 147)
        Me.tbIN_PART_BANK.MaxLength = 0
        Me.tbIN_PART_BANK.Name = "tbIN_PART_BANK"
        Me.tbIN_PART_BANK.ReadOnly = True
        Me.tbIN_PART_BANK.Size = New System.Drawing.Size(600, 20)
        Me.tbIN_PART_BANK.TabIndex = 84
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(8, 147)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(222, 20)
        Me.Label56.TabIndex = 83
        Me.Label56.Text = "Банк Иностранного контрагента"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Image = Global.ELSANOR.My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(811, 16)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 25)
        Me.BtnClrDogovor.TabIndex = 80
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.TTKod402.SetToolTip(Me.BtnClrDogovor, "Очистить информацию о Контракте (Договоре)")
        '
        'tbN_PS
        '
        Me.tbN_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS.Location = New System.Drawing.Point(236, 279)
        Me.tbN_PS.MaxLength = 20
        Me.tbN_PS.Name = "tbN_PS"
        Me.tbN_PS.ReadOnly = True
        Me.tbN_PS.Size = New System.Drawing.Size(334, 20)
        Me.tbN_PS.TabIndex = 79
        Me.tbN_PS.TabStop = False
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Location = New System.Drawing.Point(8, 279)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(222, 20)
        Me.Label41.TabIndex = 78
        Me.Label41.Text = "Номер последнего УК"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVID_USLUG
        '
        Me.tbVID_USLUG.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVID_USLUG.Location = New System.Drawing.Point(682, 246)
        Me.tbVID_USLUG.MaxLength = 0
        Me.tbVID_USLUG.Name = "tbVID_USLUG"
        Me.tbVID_USLUG.ReadOnly = True
        Me.tbVID_USLUG.Size = New System.Drawing.Size(154, 20)
        Me.tbVID_USLUG.TabIndex = 77
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.Silver
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label82.Location = New System.Drawing.Point(8, 246)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(668, 28)
        Me.Label82.TabIndex = 76
        Me.Label82.Text = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельн" & _
            "ости, операций неторгового характера "
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(236, 47)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(334, 20)
        Me.tbN_KONTR.TabIndex = 75
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(682, 222)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.ReadOnly = True
        Me.tbD_END.Size = New System.Drawing.Size(154, 20)
        Me.tbD_END.TabIndex = 74
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Location = New System.Drawing.Point(324, 222)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(352, 20)
        Me.Label51.TabIndex = 73
        Me.Label51.Text = "Дата завершения исполнения обязательств "
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_BEGIN
        '
        Me.tbD_BEGIN.Location = New System.Drawing.Point(236, 222)
        Me.tbD_BEGIN.MaxLength = 10
        Me.tbD_BEGIN.Name = "tbD_BEGIN"
        Me.tbD_BEGIN.ReadOnly = True
        Me.tbD_BEGIN.Size = New System.Drawing.Size(82, 20)
        Me.tbD_BEGIN.TabIndex = 72
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.Location = New System.Drawing.Point(8, 222)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(222, 20)
        Me.Label50.TabIndex = 71
        Me.Label50.Text = "Дата вступления в силу"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(324, 172)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(512, 20)
        Me.tbNameValw.TabIndex = 33
        Me.tbNameValw.TabStop = False
        '
        'tbSUM
        '
        Me.tbSUM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM.Location = New System.Drawing.Point(236, 197)
        Me.tbSUM.Name = "tbSUM"
        Me.tbSUM.ReadOnly = True
        Me.tbSUM.Size = New System.Drawing.Size(334, 20)
        Me.tbSUM.TabIndex = 32
        '
        'tbKVALW
        '
        Me.tbKVALW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKVALW.Location = New System.Drawing.Point(236, 172)
        Me.tbKVALW.MaxLength = 0
        Me.tbKVALW.Name = "tbKVALW"
        Me.tbKVALW.ReadOnly = True
        Me.tbKVALW.Size = New System.Drawing.Size(82, 20)
        Me.tbKVALW.TabIndex = 31
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.Location = New System.Drawing.Point(8, 197)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(222, 20)
        Me.Label49.TabIndex = 30
        Me.Label49.Text = "Сумма Контракта (Договора)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(8, 172)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(222, 20)
        Me.Label48.TabIndex = 29
        Me.Label48.Text = "Валюта цены Контракта (Договора)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbIN_PART
        '
        Me.tbIN_PART.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbIN_PART.Location = New System.Drawing.Point(236, 122)
        Me.tbIN_PART.MaxLength = 0
        Me.tbIN_PART.Name = "tbIN_PART"
        Me.tbIN_PART.ReadOnly = True
        Me.tbIN_PART.Size = New System.Drawing.Size(600, 20)
        Me.tbIN_PART.TabIndex = 28
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 122)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(222, 20)
        Me.Label47.TabIndex = 27
        Me.Label47.Text = "Иностранный контрагент"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbVID_KONTR
        '
        Me.tbVID_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbVID_KONTR.Location = New System.Drawing.Point(236, 97)
        Me.tbVID_KONTR.MaxLength = 0
        Me.tbVID_KONTR.Name = "tbVID_KONTR"
        Me.tbVID_KONTR.ReadOnly = True
        Me.tbVID_KONTR.Size = New System.Drawing.Size(600, 20)
        Me.tbVID_KONTR.TabIndex = 26
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 97)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(222, 20)
        Me.Label46.TabIndex = 25
        Me.Label46.Text = "Вид Контракта (Договора)"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(236, 72)
        Me.tbN_DOPSOGL.MaxLength = 0
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(334, 20)
        Me.tbN_DOPSOGL.TabIndex = 24
        '
        'btnFindDogovor
        '
        Me.btnFindDogovor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindDogovor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnFindDogovor.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnFindDogovor.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindDogovor.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFindDogovor.Location = New System.Drawing.Point(8, 16)
        Me.btnFindDogovor.Name = "btnFindDogovor"
        Me.btnFindDogovor.Size = New System.Drawing.Size(799, 25)
        Me.btnFindDogovor.TabIndex = 23
        Me.btnFindDogovor.TabStop = False
        Me.btnFindDogovor.Text = "Выбрать Контракт (Договор) / дополнительное соглашение"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(756, 72)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(80, 20)
        Me.tbD_DOPSOGL.TabIndex = 22
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(756, 47)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(80, 20)
        Me.tbD_KONTR.TabIndex = 21
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(576, 72)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(174, 20)
        Me.Label59.TabIndex = 19
        Me.Label59.Text = "Дата доп. соглашения"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 72)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(222, 20)
        Me.Label88.TabIndex = 18
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label45
        '
        Me.Label45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(576, 47)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(174, 20)
        Me.Label45.TabIndex = 17
        Me.Label45.Text = "Дата Контракта (Договора)"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label53.Location = New System.Drawing.Point(8, 47)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(222, 20)
        Me.Label53.TabIndex = 1
        Me.Label53.Text = "Номер Контракта (Договора)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDOP_INFO
        '
        Me.tabDOP_INFO.AutoScroll = True
        Me.tabDOP_INFO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDOP_INFO.Controls.Add(Me.GroupBox8)
        Me.tabDOP_INFO.Controls.Add(Me.gbLoad)
        Me.tabDOP_INFO.Controls.Add(Me.GroupBox7)
        Me.tabDOP_INFO.Controls.Add(Me.GroupBox3)
        Me.tabDOP_INFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tabDOP_INFO.Location = New System.Drawing.Point(4, 76)
        Me.tabDOP_INFO.Name = "tabDOP_INFO"
        Me.tabDOP_INFO.Size = New System.Drawing.Size(858, 537)
        Me.tabDOP_INFO.TabIndex = 2
        Me.tabDOP_INFO.Text = "5. Дополнительная информация "
        Me.tabDOP_INFO.ToolTipText = "Дополнительная информация"
        Me.tabDOP_INFO.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.chkNOT_VAL_PROD)
        Me.GroupBox8.Controls.Add(Me.tbPERCENT_VAL_PROD)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.tbCOUNT_DAYS_VAL_PROD)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.GroupBox8.Controls.Add(Me.btnVAL_PROD_Info)
        Me.GroupBox8.Controls.Add(Me.lbProcentD_VAL_PROD)
        Me.GroupBox8.Controls.Add(Me.tbD_VAL_PROD)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.tbSUM_VAL_PROD)
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 415)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(840, 70)
        Me.GroupBox8.TabIndex = 31
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Обязательная продажа иностранной валюты"
        '
        'chkNOT_VAL_PROD
        '
        Me.chkNOT_VAL_PROD.AutoSize = True
        Me.chkNOT_VAL_PROD.Location = New System.Drawing.Point(263, 23)
        Me.chkNOT_VAL_PROD.Name = "chkNOT_VAL_PROD"
        Me.chkNOT_VAL_PROD.Size = New System.Drawing.Size(15, 14)
        Me.chkNOT_VAL_PROD.TabIndex = 174
        Me.chkNOT_VAL_PROD.TabStop = False
        Me.chkNOT_VAL_PROD.UseVisualStyleBackColor = False
        '
        'tbPERCENT_VAL_PROD
        '
        Me.tbPERCENT_VAL_PROD.Location = New System.Drawing.Point(767, 19)
        Me.tbPERCENT_VAL_PROD.MaxLength = 20
        Me.tbPERCENT_VAL_PROD.Name = "tbPERCENT_VAL_PROD"
        Me.tbPERCENT_VAL_PROD.Size = New System.Drawing.Size(65, 20)
        Me.tbPERCENT_VAL_PROD.TabIndex = 33
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Silver
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(581, 19)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(180, 20)
        Me.Label68.TabIndex = 172
        Me.Label68.Text = "Иной размер ( в процентах ) "
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Silver
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(284, 19)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(214, 20)
        Me.Label67.TabIndex = 171
        Me.Label67.Text = "Иной срок ( в рабочих днях )"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCOUNT_DAYS_VAL_PROD
        '
        Me.tbCOUNT_DAYS_VAL_PROD.Location = New System.Drawing.Point(504, 19)
        Me.tbCOUNT_DAYS_VAL_PROD.MaxLength = 4
        Me.tbCOUNT_DAYS_VAL_PROD.Name = "tbCOUNT_DAYS_VAL_PROD"
        Me.tbCOUNT_DAYS_VAL_PROD.Size = New System.Drawing.Size(68, 20)
        Me.tbCOUNT_DAYS_VAL_PROD.TabIndex = 32
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.Silver
        Me.Label63.ForeColor = System.Drawing.Color.Black
        Me.Label63.Location = New System.Drawing.Point(8, 19)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(249, 20)
        Me.Label63.TabIndex = 168
        Me.Label63.Text = "Не подлежит продаже"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnVAL_PROD_Info
        '
        Me.btnVAL_PROD_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVAL_PROD_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnVAL_PROD_Info.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnVAL_PROD_Info.Location = New System.Drawing.Point(812, 42)
        Me.btnVAL_PROD_Info.Name = "btnVAL_PROD_Info"
        Me.btnVAL_PROD_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnVAL_PROD_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnVAL_PROD_Info.TabIndex = 167
        Me.btnVAL_PROD_Info.TabStop = False
        '
        'lbProcentD_VAL_PROD
        '
        Me.lbProcentD_VAL_PROD.AutoSize = True
        Me.lbProcentD_VAL_PROD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbProcentD_VAL_PROD.Location = New System.Drawing.Point(581, 46)
        Me.lbProcentD_VAL_PROD.Name = "lbProcentD_VAL_PROD"
        Me.lbProcentD_VAL_PROD.Size = New System.Drawing.Size(125, 13)
        Me.lbProcentD_VAL_PROD.TabIndex = 104
        Me.lbProcentD_VAL_PROD.Text = "90% в валюте платежа:"
        Me.lbProcentD_VAL_PROD.Visible = False
        '
        'tbD_VAL_PROD
        '
        Me.tbD_VAL_PROD.Location = New System.Drawing.Point(263, 42)
        Me.tbD_VAL_PROD.MaxLength = 10
        Me.tbD_VAL_PROD.Name = "tbD_VAL_PROD"
        Me.tbD_VAL_PROD.Size = New System.Drawing.Size(78, 20)
        Me.tbD_VAL_PROD.TabIndex = 34
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(347, 42)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(85, 20)
        Me.Label62.TabIndex = 102
        Me.Label62.Text = "Сумма"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUM_VAL_PROD
        '
        Me.tbSUM_VAL_PROD.Location = New System.Drawing.Point(438, 42)
        Me.tbSUM_VAL_PROD.MaxLength = 20
        Me.tbSUM_VAL_PROD.Name = "tbSUM_VAL_PROD"
        Me.tbSUM_VAL_PROD.Size = New System.Drawing.Size(134, 20)
        Me.tbSUM_VAL_PROD.TabIndex = 35
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 42)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(249, 20)
        Me.Label61.TabIndex = 93
        Me.Label61.Text = "Дата продажи"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbLoad
        '
        Me.gbLoad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbLoad.Controls.Add(Me.tbPLAT_GUID)
        Me.gbLoad.Controls.Add(Me.txtPLAT_GUID)
        Me.gbLoad.Controls.Add(Me.tbU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.txtU_ISB_ID)
        Me.gbLoad.Controls.Add(Me.txtD_AUTHORISE)
        Me.gbLoad.Controls.Add(Me.txtD_LOAD)
        Me.gbLoad.Controls.Add(Me.Label64)
        Me.gbLoad.Controls.Add(Me.tbD_LOAD)
        Me.gbLoad.Controls.Add(Me.tbD_AUTHORISE)
        Me.gbLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbLoad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbLoad.Location = New System.Drawing.Point(8, 319)
        Me.gbLoad.Name = "gbLoad"
        Me.gbLoad.Size = New System.Drawing.Size(840, 93)
        Me.gbLoad.TabIndex = 15
        Me.gbLoad.TabStop = False
        Me.gbLoad.Text = "Загрузка информации из информационной системы Банка"
        '
        'tbPLAT_GUID
        '
        Me.tbPLAT_GUID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPLAT_GUID.Location = New System.Drawing.Point(339, 64)
        Me.tbPLAT_GUID.MaxLength = 40
        Me.tbPLAT_GUID.Name = "tbPLAT_GUID"
        Me.tbPLAT_GUID.Size = New System.Drawing.Size(328, 20)
        Me.tbPLAT_GUID.TabIndex = 12
        '
        'txtPLAT_GUID
        '
        Me.txtPLAT_GUID.BackColor = System.Drawing.Color.Silver
        Me.txtPLAT_GUID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtPLAT_GUID.Location = New System.Drawing.Point(8, 64)
        Me.txtPLAT_GUID.Name = "txtPLAT_GUID"
        Me.txtPLAT_GUID.Size = New System.Drawing.Size(325, 20)
        Me.txtPLAT_GUID.TabIndex = 130
        Me.txtPLAT_GUID.Text = "Уникальный идентификатор платёжного поручения"
        Me.txtPLAT_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(339, 41)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(328, 20)
        Me.tbU_ISB_ID.TabIndex = 11
        '
        'txtU_ISB_ID
        '
        Me.txtU_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.txtU_ISB_ID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtU_ISB_ID.Location = New System.Drawing.Point(8, 41)
        Me.txtU_ISB_ID.Name = "txtU_ISB_ID"
        Me.txtU_ISB_ID.Size = New System.Drawing.Size(325, 20)
        Me.txtU_ISB_ID.TabIndex = 85
        Me.txtU_ISB_ID.Text = "Уникальный идентификатор платежа"
        Me.txtU_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_AUTHORISE
        '
        Me.txtD_AUTHORISE.BackColor = System.Drawing.Color.Silver
        Me.txtD_AUTHORISE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_AUTHORISE.Location = New System.Drawing.Point(339, 18)
        Me.txtD_AUTHORISE.Name = "txtD_AUTHORISE"
        Me.txtD_AUTHORISE.Size = New System.Drawing.Size(180, 20)
        Me.txtD_AUTHORISE.TabIndex = 76
        Me.txtD_AUTHORISE.Text = "Дата и время авторизации"
        Me.txtD_AUTHORISE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtD_LOAD
        '
        Me.txtD_LOAD.BackColor = System.Drawing.Color.Silver
        Me.txtD_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD_LOAD.Location = New System.Drawing.Point(8, 18)
        Me.txtD_LOAD.Name = "txtD_LOAD"
        Me.txtD_LOAD.Size = New System.Drawing.Size(182, 20)
        Me.txtD_LOAD.TabIndex = 75
        Me.txtD_LOAD.Text = "Дата и время загрузки"
        Me.txtD_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.Location = New System.Drawing.Point(656, 48)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(144, 8)
        Me.Label64.TabIndex = 128
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Location = New System.Drawing.Point(196, 18)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(137, 20)
        Me.tbD_LOAD.TabIndex = 6
        Me.tbD_LOAD.TabStop = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(525, 18)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(142, 20)
        Me.tbD_AUTHORISE.TabIndex = 7
        Me.tbD_AUTHORISE.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.tbDATE_KONTR_SROK)
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.Controls.Add(Me.cmbKONTR_SROK)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Controls.Add(Me.tbKONTR_SROK_PS)
        Me.GroupBox7.Controls.Add(Me.tbKONTR_SROK_DOGOVOR)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Controls.Add(Me.LbForFocus)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 489)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(840, 40)
        Me.GroupBox7.TabIndex = 133
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Контрактные сроки"
        '
        'tbDATE_KONTR_SROK
        '
        Me.tbDATE_KONTR_SROK.Location = New System.Drawing.Point(702, 15)
        Me.tbDATE_KONTR_SROK.MaxLength = 10
        Me.tbDATE_KONTR_SROK.Name = "tbDATE_KONTR_SROK"
        Me.tbDATE_KONTR_SROK.Size = New System.Drawing.Size(104, 20)
        Me.tbDATE_KONTR_SROK.TabIndex = 16
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(581, 15)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(115, 20)
        Me.Label57.TabIndex = 86
        Me.Label57.Text = "Контрольная дата"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKONTR_SROK
        '
        Me.cmbKONTR_SROK.Location = New System.Drawing.Point(468, 15)
        Me.cmbKONTR_SROK.MaxLength = 4
        Me.cmbKONTR_SROK.Name = "cmbKONTR_SROK"
        Me.cmbKONTR_SROK.Size = New System.Drawing.Size(104, 21)
        Me.cmbKONTR_SROK.TabIndex = 15
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.Silver
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(381, 15)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(82, 21)
        Me.Label55.TabIndex = 85
        Me.Label55.Text = "по платежу"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKONTR_SROK_PS
        '
        Me.tbKONTR_SROK_PS.Location = New System.Drawing.Point(271, 15)
        Me.tbKONTR_SROK_PS.MaxLength = 0
        Me.tbKONTR_SROK_PS.Name = "tbKONTR_SROK_PS"
        Me.tbKONTR_SROK_PS.ReadOnly = True
        Me.tbKONTR_SROK_PS.Size = New System.Drawing.Size(104, 20)
        Me.tbKONTR_SROK_PS.TabIndex = 84
        Me.tbKONTR_SROK_PS.TabStop = False
        '
        'tbKONTR_SROK_DOGOVOR
        '
        Me.tbKONTR_SROK_DOGOVOR.Location = New System.Drawing.Point(108, 15)
        Me.tbKONTR_SROK_DOGOVOR.MaxLength = 0
        Me.tbKONTR_SROK_DOGOVOR.Name = "tbKONTR_SROK_DOGOVOR"
        Me.tbKONTR_SROK_DOGOVOR.ReadOnly = True
        Me.tbKONTR_SROK_DOGOVOR.Size = New System.Drawing.Size(104, 20)
        Me.tbKONTR_SROK_DOGOVOR.TabIndex = 83
        Me.tbKONTR_SROK_DOGOVOR.TabStop = False
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Silver
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(218, 15)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(47, 20)
        Me.Label54.TabIndex = 76
        Me.Label54.Text = "по ПС"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Silver
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(94, 20)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "по Контракту"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbForFocus
        '
        Me.LbForFocus.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbForFocus.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus.Location = New System.Drawing.Point(656, 51)
        Me.LbForFocus.Name = "LbForFocus"
        Me.LbForFocus.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus.TabIndex = 128
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.gbCASH)
        Me.GroupBox3.Controls.Add(Me.btnPrim_Info)
        Me.GroupBox3.Controls.Add(Me.tbPRIM_Full)
        Me.GroupBox3.Controls.Add(Me.Label85)
        Me.GroupBox3.Controls.Add(Me.lbD_AVANS)
        Me.GroupBox3.Controls.Add(Me.tbD_AVANS)
        Me.GroupBox3.Controls.Add(Me.Label81)
        Me.GroupBox3.Controls.Add(Me.tbD_ACCEPT)
        Me.GroupBox3.Controls.Add(Me.Label77)
        Me.GroupBox3.Controls.Add(Me.tbFIO_OPER)
        Me.GroupBox3.Controls.Add(Me.Label76)
        Me.GroupBox3.Controls.Add(Me.tbD_SPR_DR_BANK)
        Me.GroupBox3.Controls.Add(Me.Label73)
        Me.GroupBox3.Controls.Add(Me.tbD_OZHID)
        Me.GroupBox3.Controls.Add(Me.Label65)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me.tbD_SPR_PRED)
        Me.GroupBox3.Controls.Add(Me.lbD_SPR_PRED)
        Me.GroupBox3.Controls.Add(Me.tbPRIM_BANK)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label29)
        Me.GroupBox3.Controls.Add(Me.tbN_PLAT)
        Me.GroupBox3.Controls.Add(Me.tbD_PLAT)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.tbPRIM)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.tbN_PS_OLD)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.GroupBox3.Location = New System.Drawing.Point(8, -4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(840, 320)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'gbCASH
        '
        Me.gbCASH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbCASH.Controls.Add(Me.tbD_CASH_IMPORT)
        Me.gbCASH.Controls.Add(Me.txtD_CASH_IMPORT)
        Me.gbCASH.Controls.Add(Me.chkCASH_PRIZ_OUT)
        Me.gbCASH.Controls.Add(Me.txtCASH_PRIZ_OUT)
        Me.gbCASH.Controls.Add(Me.tbD_CASH_SCHET_KASSA)
        Me.gbCASH.Controls.Add(Me.txtD_CASH_SCHET_KASSA)
        Me.gbCASH.Controls.Add(Me.cmbPR_CASH)
        Me.gbCASH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbCASH.Location = New System.Drawing.Point(8, 136)
        Me.gbCASH.Name = "gbCASH"
        Me.gbCASH.Size = New System.Drawing.Size(824, 69)
        Me.gbCASH.TabIndex = 8
        Me.gbCASH.TabStop = False
        Me.gbCASH.Text = "Проведение расчётов с нерезидентами в наличной форме"
        '
        'tbD_CASH_IMPORT
        '
        Me.tbD_CASH_IMPORT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbD_CASH_IMPORT.Location = New System.Drawing.Point(507, 43)
        Me.tbD_CASH_IMPORT.MaxLength = 10
        Me.tbD_CASH_IMPORT.Name = "tbD_CASH_IMPORT"
        Me.tbD_CASH_IMPORT.Size = New System.Drawing.Size(104, 20)
        Me.tbD_CASH_IMPORT.TabIndex = 12
        '
        'txtD_CASH_IMPORT
        '
        Me.txtD_CASH_IMPORT.BackColor = System.Drawing.Color.Silver
        Me.txtD_CASH_IMPORT.ForeColor = System.Drawing.Color.Black
        Me.txtD_CASH_IMPORT.Location = New System.Drawing.Point(275, 43)
        Me.txtD_CASH_IMPORT.Name = "txtD_CASH_IMPORT"
        Me.txtD_CASH_IMPORT.Size = New System.Drawing.Size(226, 20)
        Me.txtD_CASH_IMPORT.TabIndex = 145
        Me.txtD_CASH_IMPORT.Text = "Дата ввоза наличных средств"
        Me.txtD_CASH_IMPORT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkCASH_PRIZ_OUT
        '
        Me.chkCASH_PRIZ_OUT.BackColor = System.Drawing.SystemColors.Control
        Me.chkCASH_PRIZ_OUT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkCASH_PRIZ_OUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCASH_PRIZ_OUT.Location = New System.Drawing.Point(253, 46)
        Me.chkCASH_PRIZ_OUT.Name = "chkCASH_PRIZ_OUT"
        Me.chkCASH_PRIZ_OUT.Size = New System.Drawing.Size(16, 16)
        Me.chkCASH_PRIZ_OUT.TabIndex = 11
        Me.chkCASH_PRIZ_OUT.TabStop = False
        Me.chkCASH_PRIZ_OUT.UseVisualStyleBackColor = False
        '
        'txtCASH_PRIZ_OUT
        '
        Me.txtCASH_PRIZ_OUT.BackColor = System.Drawing.Color.Silver
        Me.txtCASH_PRIZ_OUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtCASH_PRIZ_OUT.Location = New System.Drawing.Point(5, 43)
        Me.txtCASH_PRIZ_OUT.Name = "txtCASH_PRIZ_OUT"
        Me.txtCASH_PRIZ_OUT.Size = New System.Drawing.Size(244, 20)
        Me.txtCASH_PRIZ_OUT.TabIndex = 142
        Me.txtCASH_PRIZ_OUT.Text = "Расчёты за пределами РФ"
        Me.txtCASH_PRIZ_OUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_CASH_SCHET_KASSA
        '
        Me.tbD_CASH_SCHET_KASSA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_CASH_SCHET_KASSA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tbD_CASH_SCHET_KASSA.Location = New System.Drawing.Point(727, 18)
        Me.tbD_CASH_SCHET_KASSA.MaxLength = 10
        Me.tbD_CASH_SCHET_KASSA.Name = "tbD_CASH_SCHET_KASSA"
        Me.tbD_CASH_SCHET_KASSA.Size = New System.Drawing.Size(92, 20)
        Me.tbD_CASH_SCHET_KASSA.TabIndex = 10
        '
        'txtD_CASH_SCHET_KASSA
        '
        Me.txtD_CASH_SCHET_KASSA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_CASH_SCHET_KASSA.BackColor = System.Drawing.Color.Silver
        Me.txtD_CASH_SCHET_KASSA.ForeColor = System.Drawing.Color.Black
        Me.txtD_CASH_SCHET_KASSA.Location = New System.Drawing.Point(507, 18)
        Me.txtD_CASH_SCHET_KASSA.Name = "txtD_CASH_SCHET_KASSA"
        Me.txtD_CASH_SCHET_KASSA.Size = New System.Drawing.Size(214, 20)
        Me.txtD_CASH_SCHET_KASSA.TabIndex = 141
        Me.txtD_CASH_SCHET_KASSA.Text = "Дата зачисления / внесения"
        Me.txtD_CASH_SCHET_KASSA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPR_CASH
        '
        Me.cmbPR_CASH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPR_CASH.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPR_CASH.Location = New System.Drawing.Point(5, 18)
        Me.cmbPR_CASH.Name = "cmbPR_CASH"
        Me.cmbPR_CASH.Size = New System.Drawing.Size(496, 21)
        Me.cmbPR_CASH.TabIndex = 9
        '
        'btnPrim_Info
        '
        Me.btnPrim_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrim_Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrim_Info.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnPrim_Info.Location = New System.Drawing.Point(812, 245)
        Me.btnPrim_Info.Name = "btnPrim_Info"
        Me.btnPrim_Info.Size = New System.Drawing.Size(20, 20)
        Me.btnPrim_Info.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnPrim_Info.TabIndex = 263
        Me.btnPrim_Info.TabStop = False
        '
        'tbPRIM_Full
        '
        Me.tbPRIM_Full.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_Full.Location = New System.Drawing.Point(263, 245)
        Me.tbPRIM_Full.MaxLength = 500
        Me.tbPRIM_Full.Name = "tbPRIM_Full"
        Me.tbPRIM_Full.ReadOnly = True
        Me.tbPRIM_Full.Size = New System.Drawing.Size(543, 20)
        Me.tbPRIM_Full.TabIndex = 12
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.Silver
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(8, 245)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(249, 20)
        Me.Label85.TabIndex = 262
        Me.Label85.Text = "Итоговое примечание для ВБК"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbD_AVANS
        '
        Me.lbD_AVANS.AutoSize = True
        Me.lbD_AVANS.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_AVANS.ForeColor = System.Drawing.Color.DimGray
        Me.lbD_AVANS.Location = New System.Drawing.Point(672, 17)
        Me.lbD_AVANS.Name = "lbD_AVANS"
        Me.lbD_AVANS.Size = New System.Drawing.Size(140, 12)
        Me.lbD_AVANS.TabIndex = 134
        Me.lbD_AVANS.Text = "* не обязательно к заполнению"
        '
        'tbD_AVANS
        '
        Me.tbD_AVANS.Location = New System.Drawing.Point(566, 13)
        Me.tbD_AVANS.MaxLength = 10
        Me.tbD_AVANS.Name = "tbD_AVANS"
        Me.tbD_AVANS.Size = New System.Drawing.Size(104, 20)
        Me.tbD_AVANS.TabIndex = 0
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.Silver
        Me.Label81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label81.Location = New System.Drawing.Point(8, 13)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(249, 20)
        Me.Label81.TabIndex = 133
        Me.Label81.Text = "Ожидаемый срок"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_ACCEPT
        '
        Me.tbD_ACCEPT.Location = New System.Drawing.Point(263, 105)
        Me.tbD_ACCEPT.MaxLength = 10
        Me.tbD_ACCEPT.Name = "tbD_ACCEPT"
        Me.tbD_ACCEPT.Size = New System.Drawing.Size(104, 20)
        Me.tbD_ACCEPT.TabIndex = 6
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Silver
        Me.Label77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label77.Location = New System.Drawing.Point(8, 105)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(249, 20)
        Me.Label77.TabIndex = 132
        Me.Label77.Text = "Дата принятия СВО банком"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbFIO_OPER
        '
        Me.tbFIO_OPER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFIO_OPER.Location = New System.Drawing.Point(263, 291)
        Me.tbFIO_OPER.MaxLength = 100
        Me.tbFIO_OPER.Name = "tbFIO_OPER"
        Me.tbFIO_OPER.Size = New System.Drawing.Size(569, 20)
        Me.tbFIO_OPER.TabIndex = 14
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Silver
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label76.Location = New System.Drawing.Point(8, 291)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(249, 20)
        Me.Label76.TabIndex = 131
        Me.Label76.Text = "ФИО ответственного лица банка"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_SPR_DR_BANK
        '
        Me.tbD_SPR_DR_BANK.Location = New System.Drawing.Point(625, 105)
        Me.tbD_SPR_DR_BANK.MaxLength = 10
        Me.tbD_SPR_DR_BANK.Name = "tbD_SPR_DR_BANK"
        Me.tbD_SPR_DR_BANK.Size = New System.Drawing.Size(104, 20)
        Me.tbD_SPR_DR_BANK.TabIndex = 7
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
    End Sub
End Class
