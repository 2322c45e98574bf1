Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'gridPartners
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPartners.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPartners.RowHeadersWidth = 50
        Me.gridPartners.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPartners.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPartners.RowsNumbering = True
        Me.gridPartners.RowTemplate.Height = 19
        Me.gridPartners.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPartners.Size = New System.Drawing.Size(832, 269)
        Me.gridPartners.TabIndex = 25
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle3
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PARTNER_ID.Visible = False
        Me.PARTNER_ID.Width = 111
        '
        'NAMEP
        '
        Me.NAMEP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle4
        Me.NAMEP.FillWeight = 40.0!
        Me.NAMEP.HeaderText = "Наименование"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NAMES
        '
        Me.NAMES.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NAMES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMES.DataPropertyName = "NAMES"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.DefaultCellStyle = DataGridViewCellStyle5
        Me.NAMES.FillWeight = 30.0!
        Me.NAMES.HeaderText = "Наименование страны"
        Me.NAMES.Name = "NAMES"
        Me.NAMES.ReadOnly = True
        Me.NAMES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle6
        Me.KODS.FillWeight = 15.0!
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PRIZ_AFFILIATED
        '
        Me.PRIZ_AFFILIATED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.PRIZ_AFFILIATED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_AFFILIATED.DataPropertyName = "PRIZ_AFFILIATED"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.DefaultCellStyle = DataGridViewCellStyle7
        Me.PRIZ_AFFILIATED.FillWeight = 15.0!
        Me.PRIZ_AFFILIATED.HeaderText = "Признак аффилированного лица"
        Me.PRIZ_AFFILIATED.Name = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.ReadOnly = True
        '
        'tabDogovorDetails
        '
        Me.tabDogovorDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDogovorDetails.Controls.Add(Me.tbF2_R3_G10)
        Me.tabDogovorDetails.Controls.Add(Me.Label47)
        Me.tabDogovorDetails.Controls.Add(Me.tbF2_R3_G8)
        Me.tabDogovorDetails.Controls.Add(Me.Label48)
        Me.tabDogovorDetails.Controls.Add(Me.tbR3_G7)
        Me.tabDogovorDetails.Controls.Add(Me.Label49)
        Me.tabDogovorDetails.Controls.Add(Me.Label38)
        Me.tabDogovorDetails.Controls.Add(Me.tbD_END)
        Me.tabDogovorDetails.Controls.Add(Me.Label40)
        Me.tabDogovorDetails.Controls.Add(Me.tbSUMK)
        Me.tabDogovorDetails.Controls.Add(Me.Label39)
        Me.tabDogovorDetails.Controls.Add(Me.tbKVALK)
        Me.tabDogovorDetails.Controls.Add(Me.tbNameValw)
        Me.tabDogovorDetails.Controls.Add(Me.GroupBox9)
        Me.tabDogovorDetails.Location = New System.Drawing.Point(4, 217)
        Me.tabDogovorDetails.Name = "tabDogovorDetails"
        Me.tabDogovorDetails.Size = New System.Drawing.Size(840, 277)
        Me.tabDogovorDetails.TabIndex = 2
        Me.tabDogovorDetails.Text = "3.1. Общие сведения о кредитном договоре"
        '
        'tbF2_R3_G10
        '
        Me.tbF2_R3_G10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R3_G10.Location = New System.Drawing.Point(493, 228)
        Me.tbF2_R3_G10.Name = "tbF2_R3_G10"
        Me.tbF2_R3_G10.ReadOnly = True
        Me.tbF2_R3_G10.Size = New System.Drawing.Size(336, 20)
        Me.tbF2_R3_G10.TabIndex = 142
        Me.tbF2_R3_G10.TabStop = False
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Location = New System.Drawing.Point(3, 228)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(484, 20)
        Me.Label47.TabIndex = 144
        Me.Label47.Text = "Код срока привлечения (предоставления)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R3_G8
        '
        Me.tbF2_R3_G8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R3_G8.Location = New System.Drawing.Point(493, 204)
        Me.tbF2_R3_G8.Name = "tbF2_R3_G8"
        Me.tbF2_R3_G8.ReadOnly = True
        Me.tbF2_R3_G8.Size = New System.Drawing.Size(336, 20)
        Me.tbF2_R3_G8.TabIndex = 141
        Me.tbF2_R3_G8.TabStop = False
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Location = New System.Drawing.Point(3, 204)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(484, 20)
        Me.Label48.TabIndex = 143
        Me.Label48.Text = "Погашение за счёт валютной выручки"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbR3_G7
        '
        Me.tbR3_G7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbR3_G7.Location = New System.Drawing.Point(493, 180)
        Me.tbR3_G7.Name = "tbR3_G7"
        Me.tbR3_G7.ReadOnly = True
        Me.tbR3_G7.Size = New System.Drawing.Size(336, 20)
        Me.tbR3_G7.TabIndex = 140
        Me.tbR3_G7.TabStop = False
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Silver
        Me.Label49.Location = New System.Drawing.Point(3, 180)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(484, 20)
        Me.Label49.TabIndex = 139
        Me.Label49.Text = "Зачисление на счета за рубежом "
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(3, 108)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(165, 20)
        Me.Label38.TabIndex = 138
        Me.Label38.Text = "Код валюты"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(493, 156)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.ReadOnly = True
        Me.tbD_END.Size = New System.Drawing.Size(336, 20)
        Me.tbD_END.TabIndex = 34
        Me.tbD_END.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(3, 156)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(484, 20)
        Me.Label40.TabIndex = 132
        Me.Label40.Text = "Дата завершения исполнения обязательств по кредитному договору"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(493, 132)
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.ReadOnly = True
        Me.tbSUMK.Size = New System.Drawing.Size(336, 20)
        Me.tbSUMK.TabIndex = 33
        Me.tbSUMK.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(3, 132)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(484, 20)
        Me.Label39.TabIndex = 131
        Me.Label39.Text = "Сумма кредитного договора"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKVALK
        '
        Me.tbKVALK.Location = New System.Drawing.Point(174, 108)
        Me.tbKVALK.MaxLength = 3
        Me.tbKVALK.Name = "tbKVALK"
        Me.tbKVALK.ReadOnly = True
        Me.tbKVALK.Size = New System.Drawing.Size(93, 20)
        Me.tbKVALK.TabIndex = 31
        Me.tbKVALK.TabStop = False
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(275, 108)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(554, 20)
        Me.tbNameValw.TabIndex = 32
        Me.tbNameValw.TabStop = False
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
        Me.GroupBox9.Controls.Add(Me.btnDogovorSelect)
        Me.GroupBox9.Controls.Add(Me.tbD_DOPSOGL)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Controls.Add(Me.tbN_DOPSOGL)
        Me.GroupBox9.Controls.Add(Me.Label88)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(832, 98)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Информация о кредитном договоре"
        '
        'btnEditDogovor
        '
        Me.btnEditDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDogovor.Enabled = False
        Me.btnEditDogovor.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditDogovor.Location = New System.Drawing.Point(769, 68)
        Me.btnEditDogovor.Name = "btnEditDogovor"
        Me.btnEditDogovor.Size = New System.Drawing.Size(26, 24)
        Me.btnEditDogovor.TabIndex = 86
        Me.btnEditDogovor.TabStop = False
        Me.btnEditDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnAddDogovor
        '
        Me.btnAddDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDogovor.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDogovor.Location = New System.Drawing.Point(737, 68)
        Me.btnAddDogovor.Name = "btnAddDogovor"
        Me.btnAddDogovor.Size = New System.Drawing.Size(26, 24)
        Me.btnAddDogovor.TabIndex = 85
        Me.btnAddDogovor.TabStop = False
        Me.btnAddDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(801, 68)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 24)
        Me.BtnClrDogovor.TabIndex = 84
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(738, 18)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_KONTR.TabIndex = 27
        Me.tbD_KONTR.TabStop = False
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(584, 18)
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
        Me.tbN_KONTR.Location = New System.Drawing.Point(171, 18)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(407, 20)
        Me.tbN_KONTR.TabIndex = 26
        Me.tbN_KONTR.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 18)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(157, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDogovorSelect
        '
        Me.btnDogovorSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDogovorSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDogovorSelect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDogovorSelect.Image = My.Resources.Resources.img_Find_16x16
        Me.btnDogovorSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDogovorSelect.Location = New System.Drawing.Point(7, 68)
        Me.btnDogovorSelect.Name = "btnDogovorSelect"
        Me.btnDogovorSelect.Size = New System.Drawing.Size(725, 24)
        Me.btnDogovorSelect.TabIndex = 30
        Me.btnDogovorSelect.TabStop = False
        Me.btnDogovorSelect.Text = "Выбрать кредитный договор (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(738, 42)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(88, 20)
        Me.tbD_DOPSOGL.TabIndex = 29
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(584, 42)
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
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(171, 42)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(407, 20)
        Me.tbN_DOPSOGL.TabIndex = 28
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 42)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(157, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabTranche
        '
        Me.tabTranche.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabTranche.Controls.Add(Me.btnTranshEdit)
        Me.tabTranche.Controls.Add(Me.btnTranshRemove)
        Me.tabTranche.Controls.Add(Me.btnTranshAdd)
        Me.tabTranche.Controls.Add(Me.gridTransh)
        Me.tabTranche.Location = New System.Drawing.Point(4, 217)
        Me.tabTranche.Name = "tabTranche"
        Me.tabTranche.Size = New System.Drawing.Size(840, 277)
        Me.tabTranche.TabIndex = 17
        Me.tabTranche.Text = "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей"
        '
        'btnTranshEdit
        '
        Me.btnTranshEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTranshEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnTranshEdit.Enabled = False
        Me.btnTranshEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTranshEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnTranshEdit.Location = New System.Drawing.Point(803, 32)
        Me.btnTranshEdit.Name = "btnTranshEdit"
        Me.btnTranshEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnTranshEdit.TabIndex = 67
        Me.btnTranshEdit.UseVisualStyleBackColor = False
        '
        'btnTranshRemove
        '
        Me.btnTranshRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTranshRemove.Enabled = False
        Me.btnTranshRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTranshRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnTranshRemove.Location = New System.Drawing.Point(803, 61)
        Me.btnTranshRemove.Name = "btnTranshRemove"
        Me.btnTranshRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnTranshRemove.TabIndex = 68
        Me.btnTranshRemove.UseVisualStyleBackColor = True
        '
        'btnTranshAdd
        '
        Me.btnTranshAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTranshAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnTranshAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTranshAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnTranshAdd.Location = New System.Drawing.Point(803, 3)
        Me.btnTranshAdd.Name = "btnTranshAdd"
        Me.btnTranshAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnTranshAdd.TabIndex = 66
        Me.btnTranshAdd.UseVisualStyleBackColor = False
        '
        'gridTransh
        '
        Me.gridTransh.AllowUserToAddRows = False
        Me.gridTransh.AllowUserToDeleteRows = False
        Me.gridTransh.AllowUserToOrderColumns = True
        Me.gridTransh.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.LightGray
        Me.gridTransh.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridTransh.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridTransh.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridTransh.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridTransh.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.gridTransh.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridTransh.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TRANSH_ID, Me.NAME_VALK, Me.TRANSH_VALK, Me.SUM_TR, Me.KODP, Me.TRANSH_D_OZHID, Me.TRANSH_UNI_ID, Me.TRANSH_MIGRATE_SURROGAT})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridTransh.DefaultCellStyle = DataGridViewCellStyle10
        Me.gridTransh.Legend = Nothing
        Me.gridTransh.Location = New System.Drawing.Point(3, 3)
        Me.gridTransh.Name = "gridTransh"
        Me.gridTransh.ReadOnly = True
        Me.gridTransh.ResetSettinsOnVersion = "16.0"
        Me.gridTransh.RowHeadersWidth = 50
        Me.gridTransh.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridTransh.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.gridTransh.RowsNumbering = True
        Me.gridTransh.RowTemplate.Height = 19
        Me.gridTransh.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridTransh.Size = New System.Drawing.Size(794, 269)
        Me.gridTransh.TabIndex = 65
        '
        'TRANSH_ID
        '
        Me.TRANSH_ID.AllowUserToSee = False
        Me.TRANSH_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TRANSH_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TRANSH_ID.DataPropertyName = "TRANSH_ID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TRANSH_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.TRANSH_ID.HeaderText = "TRANSH_ID"
        Me.TRANSH_ID.IsPrimaryKey = True
        Me.TRANSH_ID.Name = "TRANSH_ID"
        Me.TRANSH_ID.ReadOnly = True
        Me.TRANSH_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TRANSH_ID.Visible = False
        '
        'NAME_VALK
        '
        Me.NAME_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_VALK.DataPropertyName = "NAMEV"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_VALK.DefaultCellStyle = DataGridViewCellStyle13
        Me.NAME_VALK.FillWeight = 120.0!
        Me.NAME_VALK.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_VALK.HeaderText = "Наименование валюты кредитного договора"
        Me.NAME_VALK.Name = "NAME_VALK"
        Me.NAME_VALK.ReadOnly = True
        Me.NAME_VALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAME_VALK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TRANSH_VALK
        '
        Me.TRANSH_VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TRANSH_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TRANSH_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_VALK.DefaultCellStyle = DataGridViewCellStyle14
        Me.TRANSH_VALK.HeaderText = "Код валюты договора"
        Me.TRANSH_VALK.Name = "TRANSH_VALK"
        Me.TRANSH_VALK.ReadOnly = True
        Me.TRANSH_VALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TRANSH_VALK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TRANSH_VALK.Width = 69
        '
        'SUM_TR
        '
        Me.SUM_TR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_TR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_TR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_TR.DataPropertyName = "SUM_TR"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N2"
        Me.SUM_TR.DefaultCellStyle = DataGridViewCellStyle15
        Me.SUM_TR.HeaderText = "Сумма транша"
        Me.SUM_TR.Name = "SUM_TR"
        Me.SUM_TR.ReadOnly = True
        Me.SUM_TR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUM_TR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODP
        '
        Me.KODP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODP.DataPropertyName = "KODP"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODP.DefaultCellStyle = DataGridViewCellStyle16
        Me.KODP.HeaderText = "Код срока привлечения (предоставления) транша"
        Me.KODP.Name = "KODP"
        Me.KODP.ReadOnly = True
        Me.KODP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KODP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KODP.Width = 171
        '
        'TRANSH_D_OZHID
        '
        Me.TRANSH_D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TRANSH_D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TRANSH_D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.TRANSH_D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.TRANSH_D_OZHID.DefaultCellStyle = DataGridViewCellStyle17
        Me.TRANSH_D_OZHID.HeaderText = "Ожидаемая дата поступления транша"
        Me.TRANSH_D_OZHID.Name = "TRANSH_D_OZHID"
        Me.TRANSH_D_OZHID.ReadOnly = True
        Me.TRANSH_D_OZHID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.TRANSH_D_OZHID.Width = 130
        '
        'TRANSH_UNI_ID
        '
        Me.TRANSH_UNI_ID.AllowUserToSee = False
        Me.TRANSH_UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TRANSH_UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_UNI_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.TRANSH_UNI_ID.HeaderText = "UNI_ID"
        Me.TRANSH_UNI_ID.Name = "TRANSH_UNI_ID"
        Me.TRANSH_UNI_ID.ReadOnly = True
        Me.TRANSH_UNI_ID.Visible = False
        '
        'TRANSH_MIGRATE_SURROGAT
        '
        Me.TRANSH_MIGRATE_SURROGAT.AllowUserToSee = False
        Me.TRANSH_MIGRATE_SURROGAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_MIGRATE_SURROGAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TRANSH_MIGRATE_SURROGAT.DataPropertyName = "MIGRATE_SURROGAT"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TRANSH_MIGRATE_SURROGAT.DefaultCellStyle = DataGridViewCellStyle19
        Me.TRANSH_MIGRATE_SURROGAT.HeaderText = "MIGRATE_SURROGAT"
        Me.TRANSH_MIGRATE_SURROGAT.Name = "TRANSH_MIGRATE_SURROGAT"
        Me.TRANSH_MIGRATE_SURROGAT.ReadOnly = True
        Me.TRANSH_MIGRATE_SURROGAT.Visible = False
        '
        'tabPerevodInfo
        '
        Me.tabPerevodInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPerevodInfo.Controls.Add(Me.btnEditPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnDownPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnUpPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnRemovePerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnAddPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.gridPerevod)
        Me.tabPerevodInfo.Location = New System.Drawing.Point(4, 217)
        Me.tabPerevodInfo.Name = "tabPerevodInfo"
        Me.tabPerevodInfo.Size = New System.Drawing.Size(840, 277)
        Me.tabPerevodInfo.TabIndex = 3
        Me.tabPerevodInfo.Text = "4. Сведения о постановке на учет, переводе и снятии с учета"
        '
        'btnEditPerevod
        '
        Me.btnEditPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPerevod.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPerevod.Enabled = False
        Me.btnEditPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPerevod.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditPerevod.Location = New System.Drawing.Point(803, 32)
        Me.btnEditPerevod.Name = "btnEditPerevod"
        Me.btnEditPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPerevod.TabIndex = 39
        Me.btnEditPerevod.UseVisualStyleBackColor = False
        '
        'btnDownPerevod
        '
        Me.btnDownPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownPerevod.Enabled = False
        Me.btnDownPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownPerevod.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownPerevod.Location = New System.Drawing.Point(803, 136)
        Me.btnDownPerevod.Name = "btnDownPerevod"
        Me.btnDownPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnDownPerevod.TabIndex = 42
        Me.btnDownPerevod.UseVisualStyleBackColor = True
        '
        'btnUpPerevod
        '
        Me.btnUpPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpPerevod.Enabled = False
        Me.btnUpPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpPerevod.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpPerevod.Location = New System.Drawing.Point(803, 107)
        Me.btnUpPerevod.Name = "btnUpPerevod"
        Me.btnUpPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnUpPerevod.TabIndex = 41
        Me.btnUpPerevod.UseVisualStyleBackColor = True
        '
        'btnRemovePerevod
        '
        Me.btnRemovePerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemovePerevod.Enabled = False
        Me.btnRemovePerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePerevod.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemovePerevod.Location = New System.Drawing.Point(803, 61)
        Me.btnRemovePerevod.Name = "btnRemovePerevod"
        Me.btnRemovePerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnRemovePerevod.TabIndex = 40
        Me.btnRemovePerevod.UseVisualStyleBackColor = True
        '
        'btnAddPerevod
        '
        Me.btnAddPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPerevod.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPerevod.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPerevod.Location = New System.Drawing.Point(803, 3)
        Me.btnAddPerevod.Name = "btnAddPerevod"
        Me.btnAddPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPerevod.TabIndex = 38
        Me.btnAddPerevod.UseVisualStyleBackColor = False
        '
        'gridPerevod
        '
        Me.gridPerevod.AllowUserToAddRows = False
        Me.gridPerevod.AllowUserToDeleteRows = False
        Me.gridPerevod.AllowUserToOrderColumns = True
        Me.gridPerevod.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightGray
        Me.gridPerevod.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.gridPerevod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPerevod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPerevod.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPerevod.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gridPerevod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPerevod.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEREVOD_ID, Me.REGNB, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE, Me.UNI_ID, Me.MIGRATE_SURROGAT})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPerevod.DefaultCellStyle = DataGridViewCellStyle22
        Me.gridPerevod.Legend = Nothing
        Me.gridPerevod.Location = New System.Drawing.Point(3, 3)
        Me.gridPerevod.Name = "gridPerevod"
        Me.gridPerevod.ReadOnly = True
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPerevod.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.gridPerevod.RowHeadersWidth = 50
        Me.gridPerevod.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPerevod.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.gridPerevod.RowsNumbering = True
        Me.gridPerevod.RowTemplate.Height = 19
        Me.gridPerevod.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPerevod.Size = New System.Drawing.Size(794, 270)
        Me.gridPerevod.TabIndex = 37
        '
        'PEREVOD_ID
        '
        Me.PEREVOD_ID.AllowUserToSee = False
        Me.PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PEREVOD_ID.DataPropertyName = "PEREVOD_ID"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle25
        Me.PEREVOD_ID.HeaderText = "PEREVOD_ID"
        Me.PEREVOD_ID.IsPrimaryKey = True
        Me.PEREVOD_ID.Name = "PEREVOD_ID"
        Me.PEREVOD_ID.ReadOnly = True
        Me.PEREVOD_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PEREVOD_ID.Visible = False
        '
        'REGNB
        '
        Me.REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.DefaultCellStyle = DataGridViewCellStyle26
        Me.REGNB.HeaderText = "Регистрационный номер банка УК"
        Me.REGNB.Name = "REGNB"
        Me.REGNB.ReadOnly = True
        Me.REGNB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.Format = "dd.MM.yyyy"
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle27
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия на обслуживание договора при его переводе"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_CLOSE
        '
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle28
        Me.D_CLOSE.HeaderText = "Дата снятия с учета договора"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle29
        Me.O_CLOSE.HeaderText = "Основание снятия с учета договора"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UNI_ID
        '
        Me.UNI_ID.AllowUserToSee = False
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle30
        Me.UNI_ID.HeaderText = "UNI_ID"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        '
        'MIGRATE_SURROGAT
        '
        Me.MIGRATE_SURROGAT.AllowUserToSee = False
        Me.MIGRATE_SURROGAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MIGRATE_SURROGAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MIGRATE_SURROGAT.DataPropertyName = "MIGRATE_SURROGAT"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MIGRATE_SURROGAT.DefaultCellStyle = DataGridViewCellStyle31
        Me.MIGRATE_SURROGAT.HeaderText = "MIGRATE_SURROGAT"
        Me.MIGRATE_SURROGAT.Name = "MIGRATE_SURROGAT"
        Me.MIGRATE_SURROGAT.ReadOnly = True
        Me.MIGRATE_SURROGAT.Visible = False
        '
        'tabPereofInfo
        '
        Me.tabPereofInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPereofInfo.Controls.Add(Me.btnEditPereof)
        Me.tabPereofInfo.Controls.Add(Me.btnRemovePereof)
        Me.tabPereofInfo.Controls.Add(Me.btnAddPereof)
        Me.tabPereofInfo.Controls.Add(Me.gridPereof)
        Me.tabPereofInfo.Location = New System.Drawing.Point(4, 217)
        Me.tabPereofInfo.Name = "tabPereofInfo"
        Me.tabPereofInfo.Size = New System.Drawing.Size(840, 277)
        Me.tabPereofInfo.TabIndex = 4
        Me.tabPereofInfo.Text = "5. Сведения о внесении изменений"
        '
        'btnEditPereof
        '
        Me.btnEditPereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPereof.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPereof.Enabled = False
        Me.btnEditPereof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPereof.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditPereof.Location = New System.Drawing.Point(801, 32)
        Me.btnEditPereof.Name = "btnEditPereof"
        Me.btnEditPereof.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPereof.TabIndex = 45
        Me.btnEditPereof.UseVisualStyleBackColor = False
        '
        'btnRemovePereof
        '
        Me.btnRemovePereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemovePereof.Enabled = False
        Me.btnRemovePereof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePereof.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemovePereof.Location = New System.Drawing.Point(801, 61)
        Me.btnRemovePereof.Name = "btnRemovePereof"
        Me.btnRemovePereof.Size = New System.Drawing.Size(32, 23)
        Me.btnRemovePereof.TabIndex = 46
        Me.btnRemovePereof.UseVisualStyleBackColor = True
        '
        'btnAddPereof
        '
        Me.btnAddPereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPereof.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPereof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPereof.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPereof.Location = New System.Drawing.Point(801, 3)
        Me.btnAddPereof.Name = "btnAddPereof"
        Me.btnAddPereof.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPereof.TabIndex = 44
        Me.btnAddPereof.UseVisualStyleBackColor = False
        '
        'gridPereof
        '
        Me.gridPereof.AllowUserToAddRows = False
        Me.gridPereof.AllowUserToDeleteRows = False
        Me.gridPereof.AllowUserToOrderColumns = True
        Me.gridPereof.AllowUserToResizeRows = False
    End Sub
End Class
