Partial Class FrmXmlDoc_UKContract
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
        '
        'gbMainInPart
        '
        Me.gbMainInPart.Location = New System.Drawing.Point(7, 20)
        Me.gbMainInPart.Name = "gbMainInPart"
        Me.gbMainInPart.Size = New System.Drawing.Size(730, 109)
        Me.gbMainInPart.TabIndex = 0
        Me.gbMainInPart.TabStop = False
        Me.gbMainInPart.Text = "Основной (первый) нерезидент"
        '
        'txtD103
        '
        Me.txtD103.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD103.Location = New System.Drawing.Point(142, 77)
        Me.txtD103.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD103.Name = "txtD103"
        Me.txtD103.Size = New System.Drawing.Size(585, 13)
        Me.txtD103.TabIndex = 31
        Me.txtD103.Text = "Код страны"
        '
        'txtD102
        '
        Me.txtD102.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD102.Location = New System.Drawing.Point(142, 51)
        Me.txtD102.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD102.Name = "txtD102"
        Me.txtD102.Size = New System.Drawing.Size(585, 13)
        Me.txtD102.TabIndex = 30
        Me.txtD102.Text = "Наименование страны"
        '
        'txtD101
        '
        Me.txtD101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.txtD101.Location = New System.Drawing.Point(142, 25)
        Me.txtD101.Margin = New System.Windows.Forms.Padding(0)
        Me.txtD101.Name = "txtD101"
        Me.txtD101.Size = New System.Drawing.Size(585, 13)
        Me.txtD101.TabIndex = 29
        Me.txtD101.Text = "Наименование"
        '
        'txtD101_DESC
        '
        Me.txtD101_DESC.AutoSize = True
        Me.txtD101_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD101_DESC.Location = New System.Drawing.Point(6, 25)
        Me.txtD101_DESC.Name = "txtD101_DESC"
        Me.txtD101_DESC.Size = New System.Drawing.Size(83, 13)
        Me.txtD101_DESC.TabIndex = 6
        Me.txtD101_DESC.Text = "Наименование"
        '
        'txtD103_DESC
        '
        Me.txtD103_DESC.AutoSize = True
        Me.txtD103_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD103_DESC.Location = New System.Drawing.Point(6, 77)
        Me.txtD103_DESC.Name = "txtD103_DESC"
        Me.txtD103_DESC.Size = New System.Drawing.Size(66, 13)
        Me.txtD103_DESC.TabIndex = 4
        Me.txtD103_DESC.Text = "Код страны"
        '
        'txtD102_DESC
        '
        Me.txtD102_DESC.AutoSize = True
        Me.txtD102_DESC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD102_DESC.Location = New System.Drawing.Point(6, 51)
        Me.txtD102_DESC.Name = "txtD102_DESC"
        Me.txtD102_DESC.Size = New System.Drawing.Size(123, 13)
        Me.txtD102_DESC.TabIndex = 1
        Me.txtD102_DESC.Text = "Наименование страны"
        '
        'tabDogovor
        '
        Me.tabDogovor.Controls.Add(Me.cbD107)
        Me.tabDogovor.Controls.Add(Me.tbD109)
        Me.tabDogovor.Controls.Add(Me.tbD105)
        Me.tabDogovor.Controls.Add(Me.txtD106)
        Me.tabDogovor.Controls.Add(Me.txtD109)
        Me.tabDogovor.Controls.Add(Me.tbD108)
        Me.tabDogovor.Controls.Add(Me.txtD108)
        Me.tabDogovor.Controls.Add(Me.txtD107)
        Me.tabDogovor.Controls.Add(Me.txtD105)
        Me.tabDogovor.Controls.Add(Me.tbD104)
        Me.tabDogovor.Controls.Add(Me.txtD104)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 112)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDogovor.Size = New System.Drawing.Size(743, 286)
        Me.tabDogovor.TabIndex = 2
        Me.tabDogovor.Text = "3. Общие сведения о контракте"
        Me.tabDogovor.UseVisualStyleBackColor = True
        '
        'cbD107
        '
        Me.cbD107.Location = New System.Drawing.Point(108, 66)
        Me.cbD107.MaxLength = 6
        Me.cbD107.Name = "cbD107"
        Me.cbD107.Size = New System.Drawing.Size(97, 21)
        Me.cbD107.TabIndex = 4
        '
        'tbD109
        '
        Me.tbD109.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD109.HidePromptOnLeave = True
        Me.tbD109.Location = New System.Drawing.Point(316, 136)
        Me.tbD109.Mask = "00\/00\/0000"
        Me.tbD109.Name = "tbD109"
        Me.tbD109.Size = New System.Drawing.Size(97, 20)
        Me.tbD109.TabIndex = 6
        Me.tbD109.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbD105
        '
        Me.tbD105.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD105.HidePromptOnLeave = True
        Me.tbD105.Location = New System.Drawing.Point(522, 31)
        Me.tbD105.Mask = "00\/00\/0000"
        Me.tbD105.Name = "tbD105"
        Me.tbD105.Size = New System.Drawing.Size(97, 20)
        Me.tbD105.TabIndex = 3
        Me.tbD105.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtD106
        '
        Me.txtD106.AutoSize = True
        Me.txtD106.Location = New System.Drawing.Point(220, 69)
        Me.txtD106.Name = "txtD106"
        Me.txtD106.Size = New System.Drawing.Size(125, 13)
        Me.txtD106.TabIndex = 19
        Me.txtD106.Text = "Наименование валюты"
        '
        'txtD109
        '
        Me.txtD109.AutoSize = True
        Me.txtD109.Location = New System.Drawing.Point(7, 139)
        Me.txtD109.Name = "txtD109"
        Me.txtD109.Size = New System.Drawing.Size(303, 13)
        Me.txtD109.TabIndex = 14
        Me.txtD109.Text = "Дата завершения исполнения обязательств по контракту"
        '
        'tbD108
        '
        Me.tbD108.Location = New System.Drawing.Point(108, 101)
        Me.tbD108.MaxLength = 34
        Me.tbD108.Name = "tbD108"
        Me.tbD108.Size = New System.Drawing.Size(161, 20)
        Me.tbD108.TabIndex = 5
        '
        'txtD108
        '
        Me.txtD108.AutoSize = True
        Me.txtD108.Location = New System.Drawing.Point(7, 104)
        Me.txtD108.Name = "txtD108"
        Me.txtD108.Size = New System.Drawing.Size(96, 13)
        Me.txtD108.TabIndex = 12
        Me.txtD108.Text = "Сумма контракта"
        '
        'txtD107
        '
        Me.txtD107.AutoSize = True
        Me.txtD107.Location = New System.Drawing.Point(7, 69)
        Me.txtD107.Name = "txtD107"
        Me.txtD107.Size = New System.Drawing.Size(68, 13)
        Me.txtD107.TabIndex = 10
        Me.txtD107.Text = "Код валюты"
        '
        'txtD105
        '
        Me.txtD105.AutoSize = True
        Me.txtD105.Location = New System.Drawing.Point(483, 34)
        Me.txtD105.Name = "txtD105"
        Me.txtD105.Size = New System.Drawing.Size(33, 13)
        Me.txtD105.TabIndex = 5
        Me.txtD105.Text = "Дата"
        '
        'tbD104
        '
        Me.tbD104.Location = New System.Drawing.Point(108, 31)
        Me.tbD104.MaxLength = 200
        Me.tbD104.Name = "tbD104"
        Me.tbD104.Size = New System.Drawing.Size(305, 20)
        Me.tbD104.TabIndex = 2
        '
        'txtD104
        '
        Me.txtD104.AutoSize = True
        Me.txtD104.Location = New System.Drawing.Point(7, 34)
        Me.txtD104.Name = "txtD104"
        Me.txtD104.Size = New System.Drawing.Size(41, 13)
        Me.txtD104.TabIndex = 1
        Me.txtD104.Text = "Номер"
        '
        'tabPsPerevod
        '
        Me.tabPsPerevod.Controls.Add(Me.bEdit_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bDown_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bUp_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bRemove_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bAdd_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.gvPS_PEREVOD)
        Me.tabPsPerevod.Location = New System.Drawing.Point(4, 112)
        Me.tabPsPerevod.Name = "tabPsPerevod"
        Me.tabPsPerevod.Size = New System.Drawing.Size(743, 286)
        Me.tabPsPerevod.TabIndex = 3
        Me.tabPsPerevod.Text = "4. Сведения о постановке на учет, переводе и снятии с учета"
        Me.tabPsPerevod.UseVisualStyleBackColor = True
        '
        'bEdit_PsPerevod
        '
        Me.bEdit_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit_PsPerevod.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_PsPerevod.Enabled = False
        Me.bEdit_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit_PsPerevod.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit_PsPerevod.Location = New System.Drawing.Point(704, 63)
        Me.bEdit_PsPerevod.Name = "bEdit_PsPerevod"
        Me.bEdit_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bEdit_PsPerevod.TabIndex = 2
        Me.toolTip.SetToolTip(Me.bEdit_PsPerevod, "Изменение сведений")
        Me.bEdit_PsPerevod.UseVisualStyleBackColor = False
        '
        'bDown_PsPerevod
        '
        Me.bDown_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bDown_PsPerevod.Enabled = False
        Me.bDown_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bDown_PsPerevod.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.bDown_PsPerevod.Location = New System.Drawing.Point(704, 167)
        Me.bDown_PsPerevod.Name = "bDown_PsPerevod"
        Me.bDown_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bDown_PsPerevod.TabIndex = 5
        Me.toolTip.SetToolTip(Me.bDown_PsPerevod, "Перемещение сведений на 1 строку вниз")
        Me.bDown_PsPerevod.UseVisualStyleBackColor = True
        '
        'bUp_PsPerevod
        '
        Me.bUp_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bUp_PsPerevod.Enabled = False
        Me.bUp_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bUp_PsPerevod.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.bUp_PsPerevod.Location = New System.Drawing.Point(704, 138)
        Me.bUp_PsPerevod.Name = "bUp_PsPerevod"
        Me.bUp_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bUp_PsPerevod.TabIndex = 4
        Me.toolTip.SetToolTip(Me.bUp_PsPerevod, "Перемещение сведений на 1 строку вверх")
        Me.bUp_PsPerevod.UseVisualStyleBackColor = True
        '
        'bRemove_PsPerevod
        '
        Me.bRemove_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove_PsPerevod.Enabled = False
        Me.bRemove_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_PsPerevod.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_PsPerevod.Location = New System.Drawing.Point(704, 92)
        Me.bRemove_PsPerevod.Name = "bRemove_PsPerevod"
        Me.bRemove_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_PsPerevod.TabIndex = 3
        Me.toolTip.SetToolTip(Me.bRemove_PsPerevod, "Удаление сведений")
        Me.bRemove_PsPerevod.UseVisualStyleBackColor = True
        '
        'bAdd_PsPerevod
        '
        Me.bAdd_PsPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd_PsPerevod.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_PsPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_PsPerevod.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_PsPerevod.Location = New System.Drawing.Point(704, 34)
        Me.bAdd_PsPerevod.Name = "bAdd_PsPerevod"
        Me.bAdd_PsPerevod.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_PsPerevod.TabIndex = 1
        Me.toolTip.SetToolTip(Me.bAdd_PsPerevod, "Добавление сведений")
        Me.bAdd_PsPerevod.UseVisualStyleBackColor = False
        '
        'gvPS_PEREVOD
        '
        Me.gvPS_PEREVOD.AllowUserToAddRows = False
        Me.gvPS_PEREVOD.AllowUserToDeleteRows = False
        Me.gvPS_PEREVOD.AllowUserToOrderColumns = True
        Me.gvPS_PEREVOD.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_PEREVOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvPS_PEREVOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvPS_PEREVOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_PEREVOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvPS_PEREVOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_PEREVOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_PEREVOD_ID, Me.D111, Me.D112, Me.D113, Me.D114})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_PEREVOD.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvPS_PEREVOD.Legend = Nothing
        Me.gvPS_PEREVOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_PEREVOD.Name = "gvPS_PEREVOD"
        Me.gvPS_PEREVOD.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvPS_PEREVOD.RowHeadersWidth = 50
        Me.gvPS_PEREVOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_PEREVOD.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvPS_PEREVOD.RowsNumbering = True
        Me.gvPS_PEREVOD.RowTemplate.Height = 19
        Me.gvPS_PEREVOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_PEREVOD.Size = New System.Drawing.Size(690, 520)
        Me.gvPS_PEREVOD.TabIndex = 0
        '
        'XML_VBK_PS_PEREVOD_ID
        '
        Me.XML_VBK_PS_PEREVOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_PEREVOD_ID.DataPropertyName = "XML_VBK_PS_PEREVOD_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.XML_VBK_PS_PEREVOD_ID.HeaderText = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_PEREVOD_ID.Name = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.ReadOnly = True
        Me.XML_VBK_PS_PEREVOD_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_PS_PEREVOD_ID.Visible = False
        '
        'D111
        '
        Me.D111.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D111.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D111.DataPropertyName = "D111"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D111.DefaultCellStyle = DataGridViewCellStyle7
        Me.D111.HeaderText = "Регистрационный номер банка УК"
        Me.D111.Name = "D111"
        Me.D111.ReadOnly = True
        Me.D111.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'D112
        '
        Me.D112.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D112.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D112.DataPropertyName = "D112"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D112.DefaultCellStyle = DataGridViewCellStyle8
        Me.D112.HeaderText = "Дата принятия на обслуживание контракта при его переводе"
        Me.D112.Name = "D112"
        Me.D112.ReadOnly = True
        Me.D112.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'D113
        '
        Me.D113.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D113.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D113.DataPropertyName = "D113"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D113.DefaultCellStyle = DataGridViewCellStyle9
        Me.D113.HeaderText = "Дата снятия с учета контракта"
        Me.D113.Name = "D113"
        Me.D113.ReadOnly = True
        Me.D113.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'D114
        '
        Me.D114.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D114.DataPropertyName = "D114"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.DefaultCellStyle = DataGridViewCellStyle10
        Me.D114.HeaderText = "Основание снятия с учета контракта"
        Me.D114.Name = "D114"
        Me.D114.ReadOnly = True
        Me.D114.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'tabPsMod
        '
        Me.tabPsMod.Controls.Add(Me.bEdit_PsMod)
        Me.tabPsMod.Controls.Add(Me.bRemove_PsMod)
        Me.tabPsMod.Controls.Add(Me.bAdd_PsMod)
        Me.tabPsMod.Controls.Add(Me.gvPS_MOD)
        Me.tabPsMod.Location = New System.Drawing.Point(4, 112)
        Me.tabPsMod.Name = "tabPsMod"
        Me.tabPsMod.Size = New System.Drawing.Size(743, 286)
        Me.tabPsMod.TabIndex = 4
        Me.tabPsMod.Text = "5. Сведения о внесении изменений"
        Me.tabPsMod.UseVisualStyleBackColor = True
        '
        'bEdit_PsMod
        '
        Me.bEdit_PsMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bEdit_PsMod.BackColor = System.Drawing.Color.Transparent
        Me.bEdit_PsMod.Enabled = False
        Me.bEdit_PsMod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bEdit_PsMod.Image = My.Resources.Resources.img_Edit_16x16
        Me.bEdit_PsMod.Location = New System.Drawing.Point(704, 63)
        Me.bEdit_PsMod.Name = "bEdit_PsMod"
        Me.bEdit_PsMod.Size = New System.Drawing.Size(32, 23)
        Me.bEdit_PsMod.TabIndex = 2
        Me.toolTip.SetToolTip(Me.bEdit_PsMod, "Изменение сведений")
        Me.bEdit_PsMod.UseVisualStyleBackColor = False
        '
        'bRemove_PsMod
        '
        Me.bRemove_PsMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bRemove_PsMod.Enabled = False
        Me.bRemove_PsMod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bRemove_PsMod.Image = My.Resources.Resources.img_Delete_16x16
        Me.bRemove_PsMod.Location = New System.Drawing.Point(704, 92)
        Me.bRemove_PsMod.Name = "bRemove_PsMod"
        Me.bRemove_PsMod.Size = New System.Drawing.Size(32, 23)
        Me.bRemove_PsMod.TabIndex = 3
        Me.toolTip.SetToolTip(Me.bRemove_PsMod, "Удаление сведений")
        Me.bRemove_PsMod.UseVisualStyleBackColor = True
        '
        'bAdd_PsMod
        '
        Me.bAdd_PsMod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bAdd_PsMod.BackColor = System.Drawing.Color.Transparent
        Me.bAdd_PsMod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bAdd_PsMod.Image = My.Resources.Resources.img_Add_16x16
        Me.bAdd_PsMod.Location = New System.Drawing.Point(704, 34)
        Me.bAdd_PsMod.Name = "bAdd_PsMod"
        Me.bAdd_PsMod.Size = New System.Drawing.Size(32, 23)
        Me.bAdd_PsMod.TabIndex = 1
        Me.toolTip.SetToolTip(Me.bAdd_PsMod, "Добавление сведений")
        Me.bAdd_PsMod.UseVisualStyleBackColor = False
        '
        'gvPS_MOD
        '
        Me.gvPS_MOD.AllowUserToAddRows = False
        Me.gvPS_MOD.AllowUserToDeleteRows = False
        Me.gvPS_MOD.AllowUserToOrderColumns = True
        Me.gvPS_MOD.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_MOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.gvPS_MOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gvPS_MOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_MOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_MOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.gvPS_MOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_MOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_MOD_ID, Me.D115, Me.D116, Me.D117, Me.D118, Me.TIP})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_MOD.DefaultCellStyle = DataGridViewCellStyle13
        Me.gvPS_MOD.Legend = Nothing
        Me.gvPS_MOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_MOD.Name = "gvPS_MOD"
        Me.gvPS_MOD.ReadOnly = True
        Me.gvPS_MOD.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_MOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gvPS_MOD.RowHeadersVisible = False
        Me.gvPS_MOD.RowHeadersWidth = 50
        Me.gvPS_MOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_MOD.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.gvPS_MOD.RowTemplate.Height = 19
        Me.gvPS_MOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_MOD.Size = New System.Drawing.Size(690, 520)
        Me.gvPS_MOD.TabIndex = 0
        '
        'XML_VBK_PS_MOD_ID
        '
        Me.XML_VBK_PS_MOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_MOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_MOD_ID.DataPropertyName = "XML_VBK_PS_MOD_ID"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.DefaultCellStyle = DataGridViewCellStyle16
        Me.XML_VBK_PS_MOD_ID.HeaderText = "XML_VBK_PS_MOD_ID"
        Me.XML_VBK_PS_MOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_MOD_ID.Name = "XML_VBK_PS_MOD_ID"
        Me.XML_VBK_PS_MOD_ID.ReadOnly = True
        Me.XML_VBK_PS_MOD_ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.XML_VBK_PS_MOD_ID.Visible = False
        '
        'D115
        '
        Me.D115.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D115.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D115.DataPropertyName = "D115"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.DefaultCellStyle = DataGridViewCellStyle17
        Me.D115.HeaderText = "№ п/п"
        Me.D115.Name = "D115"
        Me.D115.ReadOnly = True
        Me.D115.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        Me.D115.Width = 58
        '
        'D116
        '
        Me.D116.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D116.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D116.DataPropertyName = "D116"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.DefaultCellStyle = DataGridViewCellStyle18
        Me.D116.HeaderText = "Дата"
        Me.D116.Name = "D116"
        Me.D116.ReadOnly = True
        Me.D116.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        Me.D116.Width = 80
        '
        'D117
        '
        Me.D117.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D117.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D117.DataPropertyName = "D117"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D117.DefaultCellStyle = DataGridViewCellStyle19
        Me.D117.FillWeight = 237.0!
        Me.D117.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D117.HeaderText = "Номер документа, на основании которого внесены изменения"
        Me.D117.Name = "D117"
        Me.D117.ReadOnly = True
        Me.D117.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D117.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'D118
        '
        Me.D118.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D118.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D118.DataPropertyName = "D118"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D118.DefaultCellStyle = DataGridViewCellStyle20
        Me.D118.FillWeight = 200.0!
        Me.D118.HeaderText = "Дата документа, на основании которого внесены изменения"
        Me.D118.Name = "D118"
        Me.D118.ReadOnly = True
        Me.D118.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'TIP
        '
        Me.TIP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TIP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TIP.DataPropertyName = "TIP"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TIP.DefaultCellStyle = DataGridViewCellStyle21
        Me.TIP.FillWeight = 112.0!
        Me.TIP.HeaderText = "Признак внесения изменений"
        Me.TIP.Name = "TIP"
        Me.TIP.ReadOnly = True
        Me.TIP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[NotSortable]
        '
        'tabPasport0
        '
        Me.tabPasport0.Controls.Add(Me.tbPasport0)
        Me.tabPasport0.Controls.Add(Me.txtPasport0)
        Me.tabPasport0.Location = New System.Drawing.Point(4, 112)
        Me.tabPasport0.Name = "tabPasport0"
        Me.tabPasport0.Size = New System.Drawing.Size(743, 286)
        Me.tabPasport0.TabIndex = 5
        Me.tabPasport0.Text = "6. Сведения о ранее присвоенном контракту уникальном номере"
        Me.tabPasport0.UseVisualStyleBackColor = True
        '
        'tbPasport0
        '
        Me.tbPasport0.Location = New System.Drawing.Point(71, 31)
        Me.tbPasport0.MaxLength = 44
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
        'tabRazresh
        '
        Me.tabRazresh.Controls.Add(Me.tbPrk85)
        Me.tabRazresh.Controls.Add(Me.txtPrk95)
        Me.tabRazresh.Controls.Add(Me.tbPeriodPl)
        Me.tabRazresh.Controls.Add(Me.txtPeriodPl)
        Me.tabRazresh.Location = New System.Drawing.Point(4, 112)
        Me.tabRazresh.Name = "tabRazresh"
        Me.tabRazresh.Size = New System.Drawing.Size(743, 286)
        Me.tabRazresh.TabIndex = 6
        Me.tabRazresh.Text = "7. Особые условия контракта"
        Me.tabRazresh.UseVisualStyleBackColor = True
        '
        'tbPrk85
        '
        Me.tbPrk85.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPrk85.Location = New System.Drawing.Point(512, 19)
        Me.tbPrk85.MaxLength = 2
        Me.tbPrk85.Name = "tbPrk85"
        Me.tbPrk85.Size = New System.Drawing.Size(26, 20)
        Me.tbPrk85.TabIndex = 18
        Me.tbPrk85.Text = "*"
        Me.tbPrk85.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrk95
        '
        Me.txtPrk95.AutoSize = True
        Me.txtPrk95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPrk95.Location = New System.Drawing.Point(7, 22)
        Me.txtPrk95.Name = "txtPrk95"
        Me.txtPrk95.Size = New System.Drawing.Size(483, 13)
        Me.txtPrk95.TabIndex = 21
        Me.txtPrk95.Text = "7.1. Признак наличия в контракте условий, соответствующих пункту 8.5 Инструкции №" &
    " 181-И"
        '
        'tbPeriodPl
        '
        Me.tbPeriodPl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPeriodPl.HidePromptOnLeave = True
        Me.tbPeriodPl.Location = New System.Drawing.Point(193, 49)
        Me.tbPeriodPl.Name = "tbPeriodPl"
        Me.tbPeriodPl.Size = New System.Drawing.Size(62, 20)
        Me.tbPeriodPl.TabIndex = 20
        '
        'txtPeriodPl
        '
        Me.txtPeriodPl.AutoSize = True
        Me.txtPeriodPl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPeriodPl.Location = New System.Drawing.Point(7, 52)
        Me.txtPeriodPl.Name = "txtPeriodPl"
        Me.txtPeriodPl.Size = New System.Drawing.Size(178, 13)
        Me.txtPeriodPl.TabIndex = 1
        Me.txtPeriodPl.Text = "7.2. Код периодичности платежей"
        '
        'tabP_Resident
        '
        Me.tabP_Resident.Controls.Add(Me.tbP_CodeCountry)
        Me.tabP_Resident.Controls.Add(Me.txtP_CodeCountry)
        Me.tabP_Resident.Controls.Add(Me.txtP_DocumentDate)
        Me.tabP_Resident.Controls.Add(Me.txtP_DocumentNumber)
        Me.tabP_Resident.Controls.Add(Me.tbPriznak_L)
        Me.tabP_Resident.Controls.Add(Me.txtPriznak_L)
        Me.tabP_Resident.Controls.Add(Me.tbP_DocumentDate)
        Me.tabP_Resident.Controls.Add(Me.tbP_DocumentNumber)
        Me.tabP_Resident.Controls.Add(Me.txtP_Document)
        Me.tabP_Resident.Controls.Add(Me.tbP_RegDate)
        Me.tabP_Resident.Controls.Add(Me.Label1)
        Me.tabP_Resident.Controls.Add(Me.tbP_Kpp)
        Me.tabP_Resident.Controls.Add(Me.tbP_Inn)
        Me.tabP_Resident.Controls.Add(Me.tbP_RegNum)
        Me.tabP_Resident.Controls.Add(Me.Label2)
        Me.tabP_Resident.Controls.Add(Me.Label3)
        Me.tabP_Resident.Controls.Add(Me.Label4)
        Me.tabP_Resident.Controls.Add(Me.tbP_Ofis)
        Me.tabP_Resident.Controls.Add(Me.Label5)
        Me.tabP_Resident.Controls.Add(Me.tbP_Korpus)
        Me.tabP_Resident.Controls.Add(Me.Label6)
        Me.tabP_Resident.Controls.Add(Me.tbP_Dom)
        Me.tabP_Resident.Controls.Add(Me.Label7)
        Me.tabP_Resident.Controls.Add(Me.tbP_NPunkt)
        Me.tabP_Resident.Controls.Add(Me.Label8)
        Me.tabP_Resident.Controls.Add(Me.tbP_Ulica)
        Me.tabP_Resident.Controls.Add(Me.Label9)
        Me.tabP_Resident.Controls.Add(Me.tbP_Gorod)
        Me.tabP_Resident.Controls.Add(Me.Label10)
        Me.tabP_Resident.Controls.Add(Me.tbP_Rajon)
        Me.tabP_Resident.Controls.Add(Me.Label11)
        Me.tabP_Resident.Controls.Add(Me.tbP_Subject)
        Me.tabP_Resident.Controls.Add(Me.Label12)
        Me.tabP_Resident.Controls.Add(Me.tbP_Resident)
        Me.tabP_Resident.Controls.Add(Me.Label13)
        Me.tabP_Resident.Location = New System.Drawing.Point(4, 112)
        Me.tabP_Resident.Name = "tabP_Resident"
        Me.tabP_Resident.Size = New System.Drawing.Size(743, 286)
        Me.tabP_Resident.TabIndex = 14
        Me.tabP_Resident.Text = "8. Сведения о резиденте / нерезиденте / новом кредиторе - ФЛ, которому переходят " &
    "права"
        Me.tabP_Resident.UseVisualStyleBackColor = True
        '
        'tbP_CodeCountry
        '
        Me.tbP_CodeCountry.Location = New System.Drawing.Point(144, 255)
        Me.tbP_CodeCountry.MaxLength = 6
        Me.tbP_CodeCountry.Name = "tbP_CodeCountry"
        Me.tbP_CodeCountry.Size = New System.Drawing.Size(52, 20)
        Me.tbP_CodeCountry.TabIndex = 65
        '
        'txtP_CodeCountry
        '
        Me.txtP_CodeCountry.AutoSize = True
        Me.txtP_CodeCountry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtP_CodeCountry.Location = New System.Drawing.Point(6, 258)
        Me.txtP_CodeCountry.Name = "txtP_CodeCountry"
        Me.txtP_CodeCountry.Size = New System.Drawing.Size(134, 13)
        Me.txtP_CodeCountry.TabIndex = 127
        Me.txtP_CodeCountry.Text = "Код страны нерезидента"
        Me.txtP_CodeCountry.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtP_DocumentDate
        '
        Me.txtP_DocumentDate.AutoSize = True
        Me.txtP_DocumentDate.Location = New System.Drawing.Point(608, 232)
        Me.txtP_DocumentDate.Name = "txtP_DocumentDate"
        Me.txtP_DocumentDate.Size = New System.Drawing.Size(18, 13)
        Me.txtP_DocumentDate.TabIndex = 101
        Me.txtP_DocumentDate.Text = "от"
        '
        'txtP_DocumentNumber
        '
        Me.txtP_DocumentNumber.AutoSize = True
        Me.txtP_DocumentNumber.Location = New System.Drawing.Point(286, 232)
        Me.txtP_DocumentNumber.Name = "txtP_DocumentNumber"
        Me.txtP_DocumentNumber.Size = New System.Drawing.Size(18, 13)
        Me.txtP_DocumentNumber.TabIndex = 100
        Me.txtP_DocumentNumber.Text = "№"
        '
        'tbPriznak_L
        '
        Me.tbPriznak_L.Location = New System.Drawing.Point(318, 11)
        Me.tbPriznak_L.MaxLength = 2
        Me.tbPriznak_L.Name = "tbPriznak_L"
        Me.tbPriznak_L.Size = New System.Drawing.Size(42, 20)
        Me.tbPriznak_L.TabIndex = 30
        '
        'txtPriznak_L
        '
        Me.txtPriznak_L.AutoSize = True
        Me.txtPriznak_L.Location = New System.Drawing.Point(6, 14)
        Me.txtPriznak_L.Name = "txtPriznak_L"
        Me.txtPriznak_L.Size = New System.Drawing.Size(288, 13)
        Me.txtPriznak_L.TabIndex = 99
        Me.txtPriznak_L.Text = "Признак лица, которому переходят права (требования)"
        Me.toolTip.SetToolTip(Me.txtPriznak_L, "Признак лица, которому переходят права (требования) (на которое переводится долг)" &
        "")
        '
        'tbP_DocumentDate
        '
        Me.tbP_DocumentDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbP_DocumentDate.HidePromptOnLeave = True
        Me.tbP_DocumentDate.Location = New System.Drawing.Point(629, 229)
        Me.tbP_DocumentDate.Mask = "00\/00\/0000"
        Me.tbP_DocumentDate.Name = "tbP_DocumentDate"
        Me.tbP_DocumentDate.Size = New System.Drawing.Size(100, 20)
        Me.tbP_DocumentDate.TabIndex = 64
        Me.tbP_DocumentDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbP_DocumentNumber
        '
        Me.tbP_DocumentNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_DocumentNumber.Location = New System.Drawing.Point(310, 229)
        Me.tbP_DocumentNumber.MaxLength = 100
        Me.tbP_DocumentNumber.Name = "tbP_DocumentNumber"
        Me.tbP_DocumentNumber.Size = New System.Drawing.Size(266, 20)
        Me.tbP_DocumentNumber.TabIndex = 62
        '
        'txtP_Document
        '
        Me.txtP_Document.AutoSize = True
        Me.txtP_Document.Location = New System.Drawing.Point(6, 232)
        Me.txtP_Document.Name = "txtP_Document"
        Me.txtP_Document.Size = New System.Drawing.Size(225, 13)
        Me.txtP_Document.TabIndex = 61
        Me.txtP_Document.Text = "Документ, подтверждающий переход прав"
        '
        'tbP_RegDate
        '
        Me.tbP_RegDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbP_RegDate.HidePromptOnLeave = True
        Me.tbP_RegDate.Location = New System.Drawing.Point(522, 172)
        Me.tbP_RegDate.Mask = "00\/00\/0000"
        Me.tbP_RegDate.Name = "tbP_RegDate"
        Me.tbP_RegDate.Size = New System.Drawing.Size(97, 20)
        Me.tbP_RegDate.TabIndex = 57
        Me.tbP_RegDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 13)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Дата внесения записи в гос. реестр"
        '
        'tbP_Kpp
        '
        Me.tbP_Kpp.HidePromptOnLeave = True
        Me.tbP_Kpp.Location = New System.Drawing.Point(269, 198)
        Me.tbP_Kpp.Name = "tbP_Kpp"
        Me.tbP_Kpp.Size = New System.Drawing.Size(101, 20)
        Me.tbP_Kpp.TabIndex = 59
        '
        'tbP_Inn
        '
        Me.tbP_Inn.HidePromptOnLeave = True
        Me.tbP_Inn.Location = New System.Drawing.Point(144, 198)
        Me.tbP_Inn.Name = "tbP_Inn"
        Me.tbP_Inn.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Inn.TabIndex = 58
        '
        'tbP_RegNum
        '
        Me.tbP_RegNum.HidePromptOnLeave = True
        Me.tbP_RegNum.Location = New System.Drawing.Point(144, 172)
        Me.tbP_RegNum.Name = "tbP_RegNum"
        Me.tbP_RegNum.Size = New System.Drawing.Size(100, 20)
        Me.tbP_RegNum.TabIndex = 56
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(251, 201)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(12, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "/"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "ИНН / КПП"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "ОГРН"
        '
        'tbP_Ofis
        '
        Me.tbP_Ofis.Location = New System.Drawing.Point(629, 146)
        Me.tbP_Ofis.MaxLength = 200
        Me.tbP_Ofis.Name = "tbP_Ofis"
        Me.tbP_Ofis.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Ofis.TabIndex = 52
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(532, 149)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "Офис (квартира)"
        '
        'tbP_Korpus
        '
        Me.tbP_Korpus.Location = New System.Drawing.Point(391, 146)
        Me.tbP_Korpus.MaxLength = 200
        Me.tbP_Korpus.Name = "tbP_Korpus"
        Me.tbP_Korpus.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Korpus.TabIndex = 50
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(286, 149)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Корпус (строение)"
        '
        'tbP_Dom
        '
        Me.tbP_Dom.Location = New System.Drawing.Point(144, 146)
        Me.tbP_Dom.MaxLength = 200
        Me.tbP_Dom.Name = "tbP_Dom"
        Me.tbP_Dom.Size = New System.Drawing.Size(100, 20)
        Me.tbP_Dom.TabIndex = 49
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(127, 13)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Номер дома (владение)"
        '
        'tbP_NPunkt
        '
        Me.tbP_NPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_NPunkt.Location = New System.Drawing.Point(522, 94)
        Me.tbP_NPunkt.MaxLength = 500
        Me.tbP_NPunkt.Name = "tbP_NPunkt"
        Me.tbP_NPunkt.Size = New System.Drawing.Size(207, 20)
        Me.tbP_NPunkt.TabIndex = 45
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(388, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 13)
        Me.Label8.TabIndex = 44
        Me.Label8.Text = "Населенный пункт"
        '
        'tbP_Ulica
        '
        Me.tbP_Ulica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_Ulica.Location = New System.Drawing.Point(144, 120)
        Me.tbP_Ulica.MaxLength = 500
        Me.tbP_Ulica.Name = "tbP_Ulica"
        Me.tbP_Ulica.Size = New System.Drawing.Size(585, 20)
        Me.tbP_Ulica.TabIndex = 47
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Улица"
        '
        'tbP_Gorod
        '
        Me.tbP_Gorod.Location = New System.Drawing.Point(144, 94)
        Me.tbP_Gorod.MaxLength = 500
        Me.tbP_Gorod.Name = "tbP_Gorod"
        Me.tbP_Gorod.Size = New System.Drawing.Size(216, 20)
        Me.tbP_Gorod.TabIndex = 42
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Город"
        '
        'tbP_Rajon
        '
        Me.tbP_Rajon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_Rajon.Location = New System.Drawing.Point(522, 68)
        Me.tbP_Rajon.MaxLength = 500
        Me.tbP_Rajon.Name = "tbP_Rajon"
        Me.tbP_Rajon.Size = New System.Drawing.Size(207, 20)
        Me.tbP_Rajon.TabIndex = 40
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(388, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "Район"
        '
        'tbP_Subject
        '
        Me.tbP_Subject.Location = New System.Drawing.Point(144, 68)
        Me.tbP_Subject.MaxLength = 500
        Me.tbP_Subject.Name = "tbP_Subject"
        Me.tbP_Subject.Size = New System.Drawing.Size(216, 20)
        Me.tbP_Subject.TabIndex = 38
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Субъект РФ"
        '
        'tbP_Resident
        '
        Me.tbP_Resident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbP_Resident.Location = New System.Drawing.Point(144, 37)
        Me.tbP_Resident.MaxLength = 600
        Me.tbP_Resident.Name = "tbP_Resident"
        Me.tbP_Resident.Size = New System.Drawing.Size(585, 20)
        Me.tbP_Resident.TabIndex = 36
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(130, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Наименование / Ф.И.О."
        '
        'tabPsThirdParty
        '
        Me.tabPsThirdParty.Controls.Add(Me.gvThirdParty)
        Me.tabPsThirdParty.Location = New System.Drawing.Point(4, 112)
        Me.tabPsThirdParty.Name = "tabPsThirdParty"
        Me.tabPsThirdParty.Size = New System.Drawing.Size(743, 286)
        Me.tabPsThirdParty.TabIndex = 15
        Me.tabPsThirdParty.Text = "9. Сведения о третьем лице"
        Me.tabPsThirdParty.UseVisualStyleBackColor = True
        '
        'gvThirdParty
        '
        Me.gvThirdParty.AllowUserToAddRows = False
        Me.gvThirdParty.AllowUserToDeleteRows = False
        Me.gvThirdParty.AllowUserToOrderColumns = True
        Me.gvThirdParty.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.LightGray
        Me.gvThirdParty.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.gvThirdParty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvThirdParty.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvThirdParty.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.gvThirdParty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvThirdParty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_THIRD_PARTY_ID, Me.XML_VBK_PS_THIRD_PARTY_NAME, Me.XML_VBK_PS_THIRD_PARTY_INN, Me.XML_VBK_PS_THIRD_PARTY_KODS})
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvThirdParty.DefaultCellStyle = DataGridViewCellStyle24
        Me.gvThirdParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvThirdParty.Legend = Nothing
    End Sub


End Class
