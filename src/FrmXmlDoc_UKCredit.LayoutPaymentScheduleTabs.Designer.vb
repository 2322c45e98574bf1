Partial Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim dataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()

        Me.gvPS_MOD.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_MOD.BackgroundColor = System.Drawing.Color.LightGray
        dataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle1.WrapMode = DataGridViewTriState.[True]
        Me.gvPS_MOD.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1
        Me.gvPS_MOD.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_MOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_MOD_ID, Me.D123, Me.D124, Me.D125, Me.D126, Me.TIP})
        dataGridViewCellStyle4.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        dataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        dataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle4.WrapMode = DataGridViewTriState.[False]
        Me.gvPS_MOD.DefaultCellStyle = dataGridViewCellStyle4
        Me.gvPS_MOD.Legend = Nothing
        Me.gvPS_MOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_MOD.Name = "gvPS_MOD"
        Me.gvPS_MOD.ReadOnly = True
        Me.gvPS_MOD.ResetSettinsOnVersion = "16.0"
        dataGridViewCellStyle7.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        dataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle7.WrapMode = DataGridViewTriState.[True]
        Me.gvPS_MOD.RowHeadersDefaultCellStyle = dataGridViewCellStyle7
        Me.gvPS_MOD.RowHeadersVisible = False
        Me.gvPS_MOD.RowHeadersWidth = 50
        Me.gvPS_MOD.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_MOD.RowsDefaultCellStyle = dataGridViewCellStyle8
        Me.gvPS_MOD.RowTemplate.Height = 19
        Me.gvPS_MOD.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_MOD.Size = New System.Drawing.Size(690, 502)
        Me.gvPS_MOD.TabIndex = 0
        '
        'XML_VBK_PS_MOD_ID
        '
        Me.XML_VBK_PS_MOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_MOD_ID.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_MOD_ID.DataPropertyName = "XML_VBK_PS_MOD_ID"
        dataGridViewCellStyle9.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.DefaultCellStyle = dataGridViewCellStyle9
        Me.XML_VBK_PS_MOD_ID.HeaderText = "XML_VBK_PS_MOD_ID"
        Me.XML_VBK_PS_MOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_MOD_ID.Name = "XML_VBK_PS_MOD_ID"
        Me.XML_VBK_PS_MOD_ID.ReadOnly = True
        Me.XML_VBK_PS_MOD_ID.SortMode = DataGridViewColumnSortMode.Programmatic
        Me.XML_VBK_PS_MOD_ID.Visible = False
        '
        'D123
        '
        Me.D123.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Me.D123.ContentAligment = DataGridViewContentAlignment.MiddleRight
        Me.D123.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D123.DataPropertyName = "D123"
        dataGridViewCellStyle10.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.D123.DefaultCellStyle = dataGridViewCellStyle10
        Me.D123.HeaderText = "№ п/п"
        Me.D123.Name = "D123"
        Me.D123.ReadOnly = True
        Me.D123.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D123.Width = 58
        '
        'D124
        '
        Me.D124.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Me.D124.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D124.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D124.DataPropertyName = "D124"
        dataGridViewCellStyle11.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D124.DefaultCellStyle = dataGridViewCellStyle11
        Me.D124.HeaderText = "Дата"
        Me.D124.Name = "D124"
        Me.D124.ReadOnly = True
        Me.D124.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D124.Width = 80
        '
        'D125
        '
        Me.D125.DataPropertyName = "D125"
        dataGridViewCellStyle12.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.D125.DefaultCellStyle = dataGridViewCellStyle12
        Me.D125.FillWeight = 237.0!
        Me.D125.HeaderText = "Номер документа, на основании которого внесены изменения"
        Me.D125.Name = "D125"
        Me.D125.ReadOnly = True
        Me.D125.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'D126
        '
        Me.D126.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D126.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D126.DataPropertyName = "D126"
        dataGridViewCellStyle13.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D126.DefaultCellStyle = dataGridViewCellStyle13
        Me.D126.FillWeight = 200.0!
        Me.D126.HeaderText = "Дата документа, на основании которого внесены изменения"
        Me.D126.Name = "D126"
        Me.D126.ReadOnly = True
        Me.D126.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'TIP
        '
        Me.TIP.DataPropertyName = "TIP"
        Me.TIP.FillWeight = 112.0!
        Me.TIP.HeaderText = "Признак внесения изменений"
        Me.TIP.Name = "TIP"
        Me.TIP.ReadOnly = True
        Me.TIP.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'tabPasport0
        '
        Me.tabPasport0.Controls.Add(Me.tbPasport0)
        Me.tabPasport0.Controls.Add(Me.txtPasport0)
        Me.tabPasport0.Location = New System.Drawing.Point(4, 130)
        Me.tabPasport0.Name = "tabPasport0"
        Me.tabPasport0.Size = New System.Drawing.Size(743, 269)
        Me.tabPasport0.TabIndex = 5
        Me.tabPasport0.Text = "6. Сведения о ранее присвоенном уникальном номере"
        Me.tabPasport0.UseVisualStyleBackColor = True
        '
        'tbPasport0
        '
        Me.tbPasport0.Location = New System.Drawing.Point(71, 31)
        Me.tbPasport0.Name = "tbPasport0"
        Me.tbPasport0.Size = New System.Drawing.Size(159, 20)
        Me.tbPasport0.TabIndex = 2
        '
        'txtPasport0
        '
        Me.txtPasport0.AutoSize = True
        Me.txtPasport0.Location = New System.Drawing.Point(6, 34)
        Me.txtPasport0.Name = "txtPasport0"
        Me.txtPasport0.Size = New System.Drawing.Size(59, 13)
        Me.txtPasport0.TabIndex = 0
        Me.txtPasport0.Text = "Номер УК"
        '
        'tab71_72
        '
        Me.tab71_72.Controls.Add(Me.tbD128)
        Me.tab71_72.Controls.Add(Me.tbD131)
        Me.tab71_72.Controls.Add(Me.txt7_2)
        Me.tab71_72.Controls.Add(Me.tbD130)
        Me.tab71_72.Controls.Add(Me.txtD130)
        Me.tab71_72.Controls.Add(Me.txtD129)
        Me.tab71_72.Controls.Add(Me.tbD129)
        Me.tab71_72.Controls.Add(Me.txtD128)
        Me.tab71_72.Controls.Add(Me.tbD127)
        Me.tab71_72.Controls.Add(Me.txtD127)
        Me.tab71_72.Controls.Add(Me.txt7_1)
        Me.tab71_72.Location = New System.Drawing.Point(4, 130)
        Me.tab71_72.Name = "tab71_72"
        Me.tab71_72.Padding = New System.Windows.Forms.Padding(3)
        Me.tab71_72.Size = New System.Drawing.Size(743, 269)
        Me.tab71_72.TabIndex = 7
        Me.tab71_72.Text = "7.1 и 7.2. Платежи"
        Me.tab71_72.UseVisualStyleBackColor = True
        '
        'tbD128
        '
        Me.tbD128.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD128.Location = New System.Drawing.Point(319, 73)
        Me.tbD128.MaxLength = 12
        Me.tbD128.Name = "tbD128"
        Me.tbD128.Size = New System.Drawing.Size(142, 20)
        Me.tbD128.TabIndex = 2
        '
        'tbD131
        '
        Me.tbD131.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD131.Location = New System.Drawing.Point(9, 224)
        Me.tbD131.Name = "tbD131"
        Me.tbD131.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbD131.Size = New System.Drawing.Size(725, 20)
        Me.tbD131.TabIndex = 5
        '
        'txt7_2
        '
        Me.txt7_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt7_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt7_2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt7_2.Location = New System.Drawing.Point(0, 184)
        Me.txt7_2.Name = "txt7_2"
        Me.txt7_2.Size = New System.Drawing.Size(741, 23)
        Me.txt7_2.TabIndex = 20
        Me.txt7_2.Text = "7.2. Иные платежи, предусмотренные кредитным договором"
        Me.txt7_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD130
        '
        Me.tbD130.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD130.Location = New System.Drawing.Point(543, 127)
        Me.tbD130.MaxLength = 500
        Me.tbD130.Name = "tbD130"
        Me.tbD130.Size = New System.Drawing.Size(191, 20)
        Me.tbD130.TabIndex = 4
        '
        'txtD130
        '
        Me.txtD130.AutoSize = True
        Me.txtD130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD130.Location = New System.Drawing.Point(6, 130)
        Me.txtD130.Name = "txtD130"
        Me.txtD130.Size = New System.Drawing.Size(520, 13)
        Me.txtD130.TabIndex = 18
        Me.txtD130.Text = "Размер процентной надбавки (дополнительных платежей) к базовой процентной ставке " &
    "(% годовых)"
        '
        'txtD129
        '
        Me.txtD129.AutoSize = True
        Me.txtD129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD129.Location = New System.Drawing.Point(6, 104)
        Me.txtD129.Name = "txtD129"
        Me.txtD129.Size = New System.Drawing.Size(255, 13)
        Me.txtD129.TabIndex = 17
        Me.txtD129.Text = "Другие методы определения процентной ставки"
        '
        'tbD129
        '
        Me.tbD129.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD129.Location = New System.Drawing.Point(319, 101)
        Me.tbD129.MaxLength = 500
        Me.tbD129.Name = "tbD129"
        Me.tbD129.Size = New System.Drawing.Size(415, 20)
        Me.tbD129.TabIndex = 3
        '
        'txtD128
        '
        Me.txtD128.AutoSize = True
        Me.txtD128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD128.Location = New System.Drawing.Point(6, 76)
        Me.txtD128.Name = "txtD128"
        Me.txtD128.Size = New System.Drawing.Size(115, 13)
        Me.txtD128.TabIndex = 14
        Me.txtD128.Text = "Код ставки ""ЛИБОР"""
        '
        'tbD127
        '
        Me.tbD127.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD127.Location = New System.Drawing.Point(319, 47)
        Me.tbD127.MaxLength = 500
        Me.tbD127.Name = "tbD127"
        Me.tbD127.Size = New System.Drawing.Size(415, 20)
        Me.tbD127.TabIndex = 1
        '
        'txtD127
        '
        Me.txtD127.AutoSize = True
        Me.txtD127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD127.Location = New System.Drawing.Point(6, 50)
        Me.txtD127.Name = "txtD127"
        Me.txtD127.Size = New System.Drawing.Size(295, 13)
        Me.txtD127.TabIndex = 12
        Me.txtD127.Text = "Фиксированный размер процентной ставки (% годовых)"
        '
        'txt7_1
        '
        Me.txt7_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt7_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt7_1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt7_1.Location = New System.Drawing.Point(0, 13)
        Me.txt7_1.Name = "txt7_1"
        Me.txt7_1.Size = New System.Drawing.Size(741, 23)
        Me.txt7_1.TabIndex = 11
        Me.txt7_1.Text = "7.1. Процентные платежи, предусмотренные кредитным договором"
        Me.txt7_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab73
        '
        Me.tab73.Controls.Add(Me.tbF135)
        Me.tab73.Controls.Add(Me.txtF135)
        Me.tab73.Controls.Add(Me.tbF134)
        Me.tab73.Controls.Add(Me.txtF134)
        Me.tab73.Controls.Add(Me.tbF133)
        Me.tab73.Controls.Add(Me.txtF133)
        Me.tab73.Controls.Add(Me.tbD132)
        Me.tab73.Controls.Add(Me.txt7_3)
        Me.tab73.Controls.Add(Me.tbD133)
        Me.tab73.Controls.Add(Me.txtD133)
        Me.tab73.Controls.Add(Me.txtD132)
        Me.tab73.Location = New System.Drawing.Point(4, 130)
        Me.tab73.Name = "tab73"
        Me.tab73.Padding = New System.Windows.Forms.Padding(3)
        Me.tab73.Size = New System.Drawing.Size(743, 269)
        Me.tab73.TabIndex = 9
        Me.tab73.Text = "7.3. Сумма задолженности"
        Me.tab73.UseVisualStyleBackColor = True
        '
        'tbF135
        '
        Me.tbF135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbF135.Location = New System.Drawing.Point(129, 177)
        Me.tbF135.Name = "tbF135"
        Me.tbF135.Size = New System.Drawing.Size(598, 20)
        Me.tbF135.TabIndex = 5
        '
        'txtF135
        '
        Me.txtF135.AutoSize = True
        Me.txtF135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtF135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtF135.Location = New System.Drawing.Point(6, 180)
        Me.txtF135.Name = "txtF135"
        Me.txtF135.Size = New System.Drawing.Size(30, 13)
        Me.txtF135.TabIndex = 66
        Me.txtF135.Text = "УНК"
        '
        'tbF134
        '
        Me.tbF134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbF134.Location = New System.Drawing.Point(129, 147)
        Me.tbF134.Name = "tbF134"
        Me.tbF134.Size = New System.Drawing.Size(81, 20)
        Me.tbF134.TabIndex = 4
        '
        'txtF134
        '
        Me.txtF134.AutoSize = True
        Me.txtF134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtF134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtF134.Location = New System.Drawing.Point(6, 150)
        Me.txtF134.Name = "txtF134"
        Me.txtF134.Size = New System.Drawing.Size(116, 13)
        Me.txtF134.TabIndex = 64
        Me.txtF134.Text = "Рег/пор номер банка"
        '
        'tbF133
        '
        Me.tbF133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbF133.Location = New System.Drawing.Point(129, 117)
        Me.tbF133.Name = "tbF133"
        Me.tbF133.Size = New System.Drawing.Size(81, 20)
        Me.tbF133.TabIndex = 3
        '
        'txtF133
        '
        Me.txtF133.AutoSize = True
        Me.txtF133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtF133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtF133.Location = New System.Drawing.Point(6, 120)
        Me.txtF133.Name = "txtF133"
        Me.txtF133.Size = New System.Drawing.Size(83, 13)
        Me.txtF133.TabIndex = 62
        Me.txtF133.Text = "Код основания"
        '
        'tbD132
        '
        Me.tbD132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD132.Location = New System.Drawing.Point(129, 57)
        Me.tbD132.Name = "tbD132"
        Me.tbD132.Size = New System.Drawing.Size(81, 20)
        Me.tbD132.TabIndex = 1
        '
        'txt7_3
        '
        Me.txt7_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt7_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt7_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt7_3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt7_3.Location = New System.Drawing.Point(0, 13)
        Me.txt7_3.Name = "txt7_3"
        Me.txt7_3.Size = New System.Drawing.Size(741, 23)
        Me.txt7_3.TabIndex = 60
        Me.txt7_3.Text = "7.3. Сумма задолженности по основному долгу на дату, предшествующую дате постановк" &
    "и на учет кредитного договора"
        Me.txt7_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbD133
        '
        Me.tbD133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tbD133.Location = New System.Drawing.Point(129, 87)
        Me.tbD133.Name = "tbD133"
        Me.tbD133.Size = New System.Drawing.Size(161, 20)
        Me.tbD133.TabIndex = 2
        '
        'txtD133
        '
        Me.txtD133.AutoSize = True
        Me.txtD133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD133.Location = New System.Drawing.Point(6, 90)
        Me.txtD133.Name = "txtD133"
        Me.txtD133.Size = New System.Drawing.Size(41, 13)
        Me.txtD133.TabIndex = 58
        Me.txtD133.Text = "Сумма"
        '
        'txtD132
        '
        Me.txtD132.AutoSize = True
        Me.txtD132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtD132.Location = New System.Drawing.Point(6, 60)
        Me.txtD132.Name = "txtD132"
        Me.txtD132.Size = New System.Drawing.Size(68, 13)
        Me.txtD132.TabIndex = 55
        Me.txtD132.Text = "Код валюты"
        '
        'tab81_82
        '
        Me.tab81_82.Controls.Add(Me.tbGR12)
        Me.tab81_82.Controls.Add(Me.tbGR11)
        Me.tab81_82.Controls.Add(Me.txtGR12)
        Me.tab81_82.Controls.Add(Me.txtGR11)
        Me.tab81_82.Controls.Add(Me.txt8_2)
        Me.tab81_82.Controls.Add(Me.txt8_1)
        Me.tab81_82.Controls.Add(Me.gvGRAF_VOZVR)
        Me.tab81_82.Location = New System.Drawing.Point(4, 130)
        Me.tab81_82.Name = "tab81_82"
        Me.tab81_82.Padding = New System.Windows.Forms.Padding(3)
        Me.tab81_82.Size = New System.Drawing.Size(743, 269)
        Me.tab81_82.TabIndex = 8
        Me.tab81_82.Text = "8.1 и 8.2. График платежей"
        Me.tab81_82.UseVisualStyleBackColor = True
        '
        'tbGR12
        '
        Me.tbGR12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGR12.Location = New System.Drawing.Point(407, 50)
        Me.tbGR12.MaxLength = 2
        Me.tbGR12.Name = "tbGR12"
        Me.tbGR12.Size = New System.Drawing.Size(26, 20)
        Me.tbGR12.TabIndex = 2
        Me.tbGR12.Text = "*"
        Me.tbGR12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbGR11
        '
        Me.tbGR11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbGR11.Location = New System.Drawing.Point(212, 50)
        Me.tbGR11.MaxLength = 2
        Me.tbGR11.Name = "tbGR11"
        Me.tbGR11.Size = New System.Drawing.Size(26, 20)
        Me.tbGR11.TabIndex = 1
        Me.tbGR11.Text = "*"
        Me.tbGR11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGR12
        '
        Me.txtGR12.AutoSize = True
        Me.txtGR12.Location = New System.Drawing.Point(290, 53)
        Me.txtGR12.Name = "txtGR12"
        Me.txtGR12.Size = New System.Drawing.Size(105, 13)
        Me.txtGR12.TabIndex = 13
        Me.txtGR12.Text = "Оценочные данные"
        '
        'txtGR11
        '
        Me.txtGR11.AutoSize = True
        Me.txtGR11.Location = New System.Drawing.Point(19, 53)
        Me.txtGR11.Name = "txtGR11"
        Me.txtGR11.Size = New System.Drawing.Size(182, 13)
        Me.txtGR11.TabIndex = 12
        Me.txtGR11.Text = "Сведения из кредитного договора"
        '
        'txt8_2
        '
        Me.txt8_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_2.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_2.Location = New System.Drawing.Point(0, 102)
        Me.txt8_2.Name = "txt8_2"
        Me.txt8_2.Size = New System.Drawing.Size(741, 23)
        Me.txt8_2.TabIndex = 11
        Me.txt8_2.Text = "8.2. Описание графика платежей по возврату основного долга и процентных платежей"
        Me.txt8_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt8_1
        '
        Me.txt8_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_1.Location = New System.Drawing.Point(0, 13)
        Me.txt8_1.Name = "txt8_1"
        Me.txt8_1.Size = New System.Drawing.Size(741, 23)
        Me.txt8_1.TabIndex = 10
        Me.txt8_1.Text = "8.1. Основания заполнения пункта 8.2"
        Me.txt8_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gvGRAF_VOZVR
        '
        Me.gvGRAF_VOZVR.AllowUserToAddRows = False
        Me.gvGRAF_VOZVR.AllowUserToDeleteRows = False
        Me.gvGRAF_VOZVR.AllowUserToOrderColumns = True
        Me.gvGRAF_VOZVR.AllowUserToResizeRows = False
        dataGridViewCellStyle16.BackColor = System.Drawing.Color.LightGray
        Me.gvGRAF_VOZVR.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle16
        Me.gvGRAF_VOZVR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvGRAF_VOZVR.BackgroundColor = System.Drawing.Color.LightGray
        dataGridViewCellStyle17.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        dataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle17.WrapMode = DataGridViewTriState.[True]
        Me.gvGRAF_VOZVR.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle17
        Me.gvGRAF_VOZVR.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvGRAF_VOZVR.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_GRAF_VOZVR_ID, Me.D135, Me.D136, Me.D137, Me.D138, Me.D139, Me.D140})
        dataGridViewCellStyle18.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        dataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.HotTrack
        dataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle18.WrapMode = DataGridViewTriState.[False]
        Me.gvGRAF_VOZVR.DefaultCellStyle = dataGridViewCellStyle18
        Me.gvGRAF_VOZVR.Legend = Nothing
        Me.gvGRAF_VOZVR.Location = New System.Drawing.Point(3, 128)
        Me.gvGRAF_VOZVR.Name = "gvGRAF_VOZVR"
        Me.gvGRAF_VOZVR.ReadOnly = True
        Me.gvGRAF_VOZVR.ResetSettinsOnVersion = "16.0"
        dataGridViewCellStyle19.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        dataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle19.WrapMode = DataGridViewTriState.[True]
        Me.gvGRAF_VOZVR.RowHeadersDefaultCellStyle = dataGridViewCellStyle19
        Me.gvGRAF_VOZVR.RowHeadersWidth = 35
        Me.gvGRAF_VOZVR.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvGRAF_VOZVR.RowsDefaultCellStyle = dataGridViewCellStyle20
        Me.gvGRAF_VOZVR.RowsNumbering = True
        Me.gvGRAF_VOZVR.RowTemplate.Height = 19
        Me.gvGRAF_VOZVR.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.gvGRAF_VOZVR.Size = New System.Drawing.Size(737, 354)
        Me.gvGRAF_VOZVR.TabIndex = 3
        '
        'XML_VBK_GRAF_VOZVR_ID
        '
        Me.XML_VBK_GRAF_VOZVR_ID.AllowUserToSee = False
        Me.XML_VBK_GRAF_VOZVR_ID.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_GRAF_VOZVR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_GRAF_VOZVR_ID.DataPropertyName = "XML_VBK_GRAF_VOZVR_ID"
        dataGridViewCellStyle21.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_GRAF_VOZVR_ID.DefaultCellStyle = dataGridViewCellStyle21
        Me.XML_VBK_GRAF_VOZVR_ID.HeaderText = "XML_VBK_GRAF_VOZVR_ID"
        Me.XML_VBK_GRAF_VOZVR_ID.IsPrimaryKey = True
        Me.XML_VBK_GRAF_VOZVR_ID.Name = "XML_VBK_GRAF_VOZVR_ID"
        Me.XML_VBK_GRAF_VOZVR_ID.ReadOnly = True
        Me.XML_VBK_GRAF_VOZVR_ID.Resizable = DataGridViewTriState.[True]
        Me.XML_VBK_GRAF_VOZVR_ID.Visible = False
        Me.XML_VBK_GRAF_VOZVR_ID.Width = 197
        '
        'D135
        '
        Me.D135.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Me.D135.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D135.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D135.DataPropertyName = "D135"
        dataGridViewCellStyle22.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D135.DefaultCellStyle = dataGridViewCellStyle22
        Me.D135.HeaderText = "Код валюты"
        Me.D135.Name = "D135"
        Me.D135.ReadOnly = True
        Me.D135.Resizable = DataGridViewTriState.[True]
        Me.D135.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D135.Width = 58
        '
        'D136
        '
        Me.D136.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D136.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D136.DataPropertyName = "D136"
        dataGridViewCellStyle23.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D136.DefaultCellStyle = dataGridViewCellStyle23
        Me.D136.HeaderText = "Дата погашения основного долга"
        Me.D136.Name = "D136"
        Me.D136.ReadOnly = True
        Me.D136.Resizable = DataGridViewTriState.[True]
        Me.D136.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D136.Width = 115
        '
        'D137
        '
        Me.D137.ContentAligment = DataGridViewContentAlignment.MiddleRight
        Me.D137.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D137.DataPropertyName = "D137"
        dataGridViewCellStyle24.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.D137.DefaultCellStyle = dataGridViewCellStyle24
        Me.D137.HeaderText = "Сумма платежа основного долга"
        Me.D137.Name = "D137"
        Me.D137.ReadOnly = True
        Me.D137.Resizable = DataGridViewTriState.[True]
        Me.D137.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D137.Width = 113
        '
        'D138
        '
        Me.D138.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D138.DataPropertyName = "D138"
        dataGridViewCellStyle25.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D138.DefaultCellStyle = dataGridViewCellStyle25
        Me.D138.HeaderText = "Дата процентного платежа"
        Me.D138.Name = "D138"
        Me.D138.ReadOnly = True
        Me.D138.Resizable = DataGridViewTriState.[True]
        Me.D138.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D138.Width = 122
        '
        'D139
        '
        Me.D139.ContentAligment = DataGridViewContentAlignment.MiddleRight
        Me.D139.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D139.DataPropertyName = "D139"
        dataGridViewCellStyle26.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.D139.DefaultCellStyle = dataGridViewCellStyle26
        Me.D139.HeaderText = "Сумма процентного платежа"
        Me.D139.Name = "D139"
        Me.D139.ReadOnly = True
        Me.D139.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D139.Width = 133
        '
        'D140
        '
        Me.D140.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        Me.D140.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D140.DataPropertyName = "D140"
        dataGridViewCellStyle27.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.D140.DefaultCellStyle = dataGridViewCellStyle27
        Me.D140.HeaderAlignment = DataGridViewContentAlignment.MiddleLeft
        Me.D140.HeaderText = "Описание особых условий"
        Me.D140.Name = "D140"
        Me.D140.ReadOnly = True
        Me.D140.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.D140.Width = 300
        '
        'tab83_84
        '
        Me.tab83_84.Controls.Add(Me.txtInvest)
        Me.tab83_84.Controls.Add(Me.tbInvest)
        Me.tab83_84.Controls.Add(Me.txtSum)
        Me.tab83_84.Controls.Add(Me.txt8_4)
        Me.tab83_84.Controls.Add(Me.txt8_3)
        Me.tab83_84.Controls.Add(Me.tbSum)
        Me.tab83_84.Location = New System.Drawing.Point(4, 130)
        Me.tab83_84.Name = "tab83_84"
        Me.tab83_84.Padding = New System.Windows.Forms.Padding(3)
        Me.tab83_84.Size = New System.Drawing.Size(743, 269)
        Me.tab83_84.TabIndex = 10
        Me.tab83_84.Text = "8.3 и 8.4. Прямое инвестирование и обеспечение"
        Me.tab83_84.UseVisualStyleBackColor = True
        '
        'txtInvest
        '
        Me.txtInvest.AutoSize = True
        Me.txtInvest.Location = New System.Drawing.Point(19, 53)
        Me.txtInvest.Name = "txtInvest"
        Me.txtInvest.Size = New System.Drawing.Size(294, 13)
        Me.txtInvest.TabIndex = 22
        Me.txtInvest.Text = "Отметка о наличии отношений прямого инвестирования"
        '
        'tbInvest
        '
        Me.tbInvest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbInvest.Location = New System.Drawing.Point(350, 50)
        Me.tbInvest.MaxLength = 2
        Me.tbInvest.Name = "tbInvest"
        Me.tbInvest.Size = New System.Drawing.Size(26, 20)
        Me.tbInvest.TabIndex = 1
        Me.tbInvest.Text = "X"
        Me.tbInvest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSum
        '
        Me.txtSum.AutoSize = True
        Me.txtSum.Location = New System.Drawing.Point(19, 162)
        Me.txtSum.Name = "txtSum"
        Me.txtSum.Size = New System.Drawing.Size(233, 13)
        Me.txtSum.TabIndex = 13
        Me.txtSum.Text = "Сумма залогового или другого обеспечения"
        '
        'txt8_4
        '
        Me.txt8_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_4.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_4.Location = New System.Drawing.Point(0, 112)
        Me.txt8_4.Name = "txt8_4"
        Me.txt8_4.Size = New System.Drawing.Size(741, 23)
        Me.txt8_4.TabIndex = 12
        Me.txt8_4.Text = "8.4. Сумма залогового или другого обеспечения"
        Me.txt8_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txt8_3
        '
        Me.txt8_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_3.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_3.Location = New System.Drawing.Point(0, 13)
        Me.txt8_3.Name = "txt8_3"
        Me.txt8_3.Size = New System.Drawing.Size(741, 23)
        Me.txt8_3.TabIndex = 11
        Me.txt8_3.Text = "8.3. Отметка о наличии отношений прямого инвестирования"
        Me.txt8_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbSum
        '
        Me.tbSum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbSum.Location = New System.Drawing.Point(273, 159)
        Me.tbSum.Name = "tbSum"
        Me.tbSum.Size = New System.Drawing.Size(103, 20)
        Me.tbSum.TabIndex = 2
        '
        'tab85
        '
        Me.tab85.Controls.Add(Me.gvZAIM)
        Me.tab85.Controls.Add(Me.txt8_5)
        Me.tab85.Location = New System.Drawing.Point(4, 130)
        Me.tab85.Name = "tab85"
        Me.tab85.Padding = New System.Windows.Forms.Padding(3)
        Me.tab85.Size = New System.Drawing.Size(743, 269)
        Me.tab85.TabIndex = 11
        Me.tab85.Text = "8.5. Информация о кредите (займе)"
        Me.tab85.UseVisualStyleBackColor = True
        '
        'gvZAIM
        '
        Me.gvZAIM.AllowUserToAddRows = False
        Me.gvZAIM.AllowUserToDeleteRows = False
        Me.gvZAIM.AllowUserToOrderColumns = True
        Me.gvZAIM.AllowUserToResizeRows = False
        dataGridViewCellStyle28.BackColor = System.Drawing.Color.LightGray
        Me.gvZAIM.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle28
        Me.gvZAIM.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvZAIM.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.gvZAIM.BackgroundColor = System.Drawing.Color.LightGray
        dataGridViewCellStyle29.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        dataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle29.WrapMode = DataGridViewTriState.[True]
        Me.gvZAIM.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle29
        Me.gvZAIM.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvZAIM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_ZAIM_ID, Me.D142, Me.D143, Me.D144, Me.D145})
        dataGridViewCellStyle30.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        dataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        dataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.HotTrack
        dataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle30.WrapMode = DataGridViewTriState.[False]
        Me.gvZAIM.DefaultCellStyle = dataGridViewCellStyle30
        Me.gvZAIM.Legend = Nothing
        Me.gvZAIM.Location = New System.Drawing.Point(3, 58)
        Me.gvZAIM.Name = "gvZAIM"
        Me.gvZAIM.ReadOnly = True
        Me.gvZAIM.ResetSettinsOnVersion = "16.0"
        dataGridViewCellStyle31.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle31.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        dataGridViewCellStyle31.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle31.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle31.WrapMode = DataGridViewTriState.[True]
        Me.gvZAIM.RowHeadersDefaultCellStyle = dataGridViewCellStyle31
        Me.gvZAIM.RowHeadersWidth = 50
        Me.gvZAIM.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        dataGridViewCellStyle32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvZAIM.RowsDefaultCellStyle = dataGridViewCellStyle32
        Me.gvZAIM.RowsNumbering = True
        Me.gvZAIM.RowTemplate.Height = 19
        Me.gvZAIM.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Me.gvZAIM.Size = New System.Drawing.Size(737, 370)
        Me.gvZAIM.TabIndex = 1
        '
        'XML_VBK_ZAIM_ID
        '
        Me.XML_VBK_ZAIM_ID.AllowUserToSee = False
        Me.XML_VBK_ZAIM_ID.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_ZAIM_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_ZAIM_ID.DataPropertyName = "XML_VBK_ZAIM_ID"
        dataGridViewCellStyle33.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_ZAIM_ID.DefaultCellStyle = dataGridViewCellStyle33
        Me.XML_VBK_ZAIM_ID.HeaderText = "XML_VBK_ZAIM_ID"
        Me.XML_VBK_ZAIM_ID.IsPrimaryKey = True
        Me.XML_VBK_ZAIM_ID.Name = "XML_VBK_ZAIM_ID"
        Me.XML_VBK_ZAIM_ID.ReadOnly = True
        Me.XML_VBK_ZAIM_ID.Resizable = DataGridViewTriState.[True]
        Me.XML_VBK_ZAIM_ID.Visible = False
        '
        'D142
        '
        Me.D142.ContentAligment = DataGridViewContentAlignment.MiddleLeft
        Me.D142.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D142.DataPropertyName = "D142"
        dataGridViewCellStyle34.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.D142.DefaultCellStyle = dataGridViewCellStyle34
        Me.D142.FillWeight = 150.0!
        Me.D142.HeaderAlignment = DataGridViewContentAlignment.MiddleLeft
        Me.D142.HeaderText = "Наименование нерезидента"
        Me.D142.Name = "D142"
        Me.D142.ReadOnly = True
        Me.D142.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'D143
        '
        Me.D143.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D143.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D143.DataPropertyName = "D143"
        dataGridViewCellStyle35.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D143.DefaultCellStyle = dataGridViewCellStyle35
        Me.D143.FillWeight = 50.0!
        Me.D143.HeaderText = "Код страны нерезидента"
        Me.D143.Name = "D143"
        Me.D143.ReadOnly = True
        Me.D143.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'D144
        '
        Me.D144.ContentAligment = DataGridViewContentAlignment.MiddleRight
        Me.D144.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D144.DataPropertyName = "D144"
        dataGridViewCellStyle36.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.D144.DefaultCellStyle = dataGridViewCellStyle36
        Me.D144.FillWeight = 90.0!
        Me.D144.HeaderText = "Предоставленная сумма денежных средств"
        Me.D144.Name = "D144"
        Me.D144.ReadOnly = True
        Me.D144.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'D145
        '
        Me.D145.ContentAligment = DataGridViewContentAlignment.MiddleCenter
        Me.D145.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D145.DataPropertyName = "D145"
        dataGridViewCellStyle37.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.D145.DefaultCellStyle = dataGridViewCellStyle37
        Me.D145.FillWeight = 90.0!
        Me.D145.HeaderText = "Доля в общей сумме кредита (займа) (%)"
        Me.D145.Name = "D145"
        Me.D145.ReadOnly = True
        Me.D145.SortMode = DataGridViewColumnSortMode.NotSortable
        '
        'txt8_5
        '
        Me.txt8_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt8_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt8_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txt8_5.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txt8_5.Location = New System.Drawing.Point(0, 13)
        Me.txt8_5.Name = "txt8_5"
        Me.txt8_5.Size = New System.Drawing.Size(741, 35)
        Me.txt8_5.TabIndex = 12
        Me.txt8_5.Text = "8.5. Информация о привлечении резидентом кредита (займа), предоставленного нерезид" &
    "ентами на синдицированной (консорциональной) основе"
        Me.txt8_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabOplata
        '
        Me.tabOplata.Controls.Add(Me.gvOPLATA)
        Me.tabOplata.Location = New System.Drawing.Point(4, 130)
        Me.tabOplata.Name = "tabOplata"
        Me.tabOplata.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOplata.Size = New System.Drawing.Size(743, 269)
        Me.tabOplata.TabIndex = 13
        Me.tabOplata.Text = "Сведения о платежах"
        Me.tabOplata.UseVisualStyleBackColor = True
        '
        'gvOPLATA
        '
        Me.gvOPLATA.AllowUserToAddRows = False
        Me.gvOPLATA.AllowUserToDeleteRows = False
        Me.gvOPLATA.AllowUserToOrderColumns = True
        Me.gvOPLATA.AllowUserToResizeRows = False
        dataGridViewCellStyle38.BackColor = System.Drawing.Color.LightGray
        Me.gvOPLATA.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle38
        Me.gvOPLATA.BackgroundColor = System.Drawing.Color.LightGray
        dataGridViewCellStyle39.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle39.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        dataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle39.WrapMode = DataGridViewTriState.[True]
        Me.gvOPLATA.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle39
    End Sub
End Class
