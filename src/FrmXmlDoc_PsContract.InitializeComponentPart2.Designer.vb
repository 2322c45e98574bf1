Partial Class FrmXmlDoc_PsContract
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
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
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_PEREVOD.DefaultCellStyle = DataGridViewCellStyle1
        Me.gvPS_PEREVOD.Legend = Nothing
        Me.gvPS_PEREVOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_PEREVOD.Name = "gvPS_PEREVOD"
        Me.gvPS_PEREVOD.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvPS_PEREVOD.RowHeadersWidth = 50
        Me.gvPS_PEREVOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_PEREVOD.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gvPS_PEREVOD.RowsNumbering = True
        Me.gvPS_PEREVOD.RowTemplate.Height = 19
        Me.gvPS_PEREVOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_PEREVOD.Size = New System.Drawing.Size(728, 394)
        Me.gvPS_PEREVOD.TabIndex = 0
        Me.XML_VBK_PS_PEREVOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_PEREVOD_ID.DataPropertyName = "XML_VBK_PS_PEREVOD_ID"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle4
        Me.XML_VBK_PS_PEREVOD_ID.HeaderText = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_PEREVOD_ID.Name = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.ReadOnly = True
        Me.XML_VBK_PS_PEREVOD_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_PS_PEREVOD_ID.Visible = False
        Me.D111.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D111.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D111.DataPropertyName = "D111"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D111.DefaultCellStyle = DataGridViewCellStyle5
        Me.D111.HeaderText = "Регистрационный номер банка ПС"
        Me.D111.Name = "D111"
        Me.D111.ReadOnly = True
        Me.D111.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D112.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D112.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D112.DataPropertyName = "D112"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D112.DefaultCellStyle = DataGridViewCellStyle6
        Me.D112.HeaderText = "Дата принятия ПС при его переводе"
        Me.D112.Name = "D112"
        Me.D112.ReadOnly = True
        Me.D112.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D113.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D113.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D113.DataPropertyName = "D113"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D113.DefaultCellStyle = DataGridViewCellStyle7
        Me.D113.HeaderText = "Дата закрытия ПС"
        Me.D113.Name = "D113"
        Me.D113.ReadOnly = True
        Me.D113.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D114.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D114.DataPropertyName = "D114"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.DefaultCellStyle = DataGridViewCellStyle8
        Me.D114.HeaderText = "Основание закрытия ПС"
        Me.D114.Name = "D114"
        Me.D114.ReadOnly = True
        Me.D114.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabPsMod
        '
        Me.tabPsMod.Controls.Add(Me.gvPS_MOD)
        Me.tabPsMod.Location = New System.Drawing.Point(4, 94)
        Me.tabPsMod.Name = "tabPsMod"
        Me.tabPsMod.Size = New System.Drawing.Size(743, 304)
        Me.tabPsMod.TabIndex = 4
        Me.tabPsMod.Text = "5. Сведения о переоформлении ПС"
        Me.tabPsMod.UseVisualStyleBackColor = True
        '
        'gvPS_MOD
        '
        Me.gvPS_MOD.AllowUserToAddRows = False
        Me.gvPS_MOD.AllowUserToDeleteRows = False
        Me.gvPS_MOD.AllowUserToOrderColumns = True
        Me.gvPS_MOD.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_MOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.gvPS_MOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvPS_MOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_MOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_MOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.gvPS_MOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_MOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_MOD_ID, Me.D115, Me.D116, Me.D117, Me.D118, Me.TIP})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_MOD.DefaultCellStyle = DataGridViewCellStyle11
        Me.gvPS_MOD.Legend = Nothing
        Me.gvPS_MOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_MOD.Name = "gvPS_MOD"
        Me.gvPS_MOD.ReadOnly = True
        Me.gvPS_MOD.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_MOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.gvPS_MOD.RowHeadersVisible = False
        Me.gvPS_MOD.RowHeadersWidth = 50
        Me.gvPS_MOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_MOD.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.gvPS_MOD.RowTemplate.Height = 19
        Me.gvPS_MOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_MOD.Size = New System.Drawing.Size(727, 394)
        Me.gvPS_MOD.TabIndex = 0
        '
        'XML_VBK_PS_MOD_ID
        '
        Me.XML_VBK_PS_MOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_MOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_MOD_ID.DataPropertyName = "XML_VBK_PS_MOD_ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_MOD_ID.DefaultCellStyle = DataGridViewCellStyle14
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
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.DefaultCellStyle = DataGridViewCellStyle15
        Me.D115.HeaderText = "№ п/п"
        Me.D115.Name = "D115"
        Me.D115.ReadOnly = True
        Me.D115.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D115.Width = 58
        '
        'D116
        '
        Me.D116.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D116.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D116.DataPropertyName = "D116"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.DefaultCellStyle = DataGridViewCellStyle16
        Me.D116.HeaderText = "Дата"
        Me.D116.Name = "D116"
        Me.D116.ReadOnly = True
        Me.D116.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D116.Width = 80
        '
        'D117
        '
        Me.D117.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D117.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D117.DataPropertyName = "D117"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D117.DefaultCellStyle = DataGridViewCellStyle17
        Me.D117.FillWeight = 237.0!
        Me.D117.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D117.HeaderText = "Номер документа, на основании которого внесены изменения"
        Me.D117.Name = "D117"
        Me.D117.ReadOnly = True
        Me.D117.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D117.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D118
        '
        Me.D118.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D118.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D118.DataPropertyName = "D118"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D118.DefaultCellStyle = DataGridViewCellStyle18
        Me.D118.FillWeight = 200.0!
        Me.D118.HeaderText = "Дата документа, на основании которого внесены изменения"
        Me.D118.Name = "D118"
        Me.D118.ReadOnly = True
        Me.D118.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TIP
        '
        Me.TIP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TIP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TIP.DataPropertyName = "TIP"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TIP.DefaultCellStyle = DataGridViewCellStyle19
        Me.TIP.FillWeight = 112.0!
        Me.TIP.HeaderText = "Признак переоформления"
        Me.TIP.Name = "TIP"
        Me.TIP.ReadOnly = True
        Me.TIP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabPasport0
        '
        Me.tabPasport0.Controls.Add(Me.tbPasport0)
        Me.tabPasport0.Controls.Add(Me.txtPasport0)
        Me.tabPasport0.Location = New System.Drawing.Point(4, 94)
        Me.tabPasport0.Name = "tabPasport0"
        Me.tabPasport0.Size = New System.Drawing.Size(743, 304)
        Me.tabPasport0.TabIndex = 5
        Me.tabPasport0.Text = "6. Сведения о ранее оформленном ПС по контракту"
        Me.tabPasport0.UseVisualStyleBackColor = True
        '
        'tbPasport0
        '
        Me.tbPasport0.Location = New System.Drawing.Point(71, 31)
        Me.tbPasport0.MaxLength = 44
        Me.tbPasport0.Name = "tbPasport0"
        Me.tbPasport0.ReadOnly = True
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
        Me.txtPasport0.Text = "Номер ПС"
        '
        'tabRazresh
        '
        Me.tabRazresh.Controls.Add(Me.gbR7_2)
        Me.tabRazresh.Controls.Add(Me.gbRAZR)
        Me.tabRazresh.Location = New System.Drawing.Point(4, 94)
        Me.tabRazresh.Name = "tabRazresh"
        Me.tabRazresh.Size = New System.Drawing.Size(743, 304)
        Me.tabRazresh.TabIndex = 6
        Me.tabRazresh.Text = "7. Справочная информация"
        Me.tabRazresh.UseVisualStyleBackColor = True
        '
        'gbR7_2
        '
        Me.gbR7_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbR7_2.Controls.Add(Me.tbPrk95)
        Me.gbR7_2.Controls.Add(Me.txtPrk95)
        Me.gbR7_2.Controls.Add(Me.tbPeriodPl)
        Me.gbR7_2.Controls.Add(Me.txtPeriodPl)
        Me.gbR7_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbR7_2.Location = New System.Drawing.Point(3, 194)
        Me.gbR7_2.Name = "gbR7_2"
        Me.gbR7_2.Size = New System.Drawing.Size(737, 104)
        Me.gbR7_2.TabIndex = 16
        Me.gbR7_2.TabStop = False
        Me.gbR7_2.Text = "7.2. Особые условия контракта"
        '
        'tbPrk95
        '
        Me.tbPrk95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPrk95.Location = New System.Drawing.Point(444, 35)
        Me.tbPrk95.MaxLength = 2
        Me.tbPrk95.Name = "tbPrk95"
        Me.tbPrk95.ReadOnly = True
        Me.tbPrk95.Size = New System.Drawing.Size(26, 20)
        Me.tbPrk95.TabIndex = 18
        Me.tbPrk95.Text = "*"
        Me.tbPrk95.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPrk95
        '
        Me.txtPrk95.AutoSize = True
        Me.txtPrk95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPrk95.Location = New System.Drawing.Point(6, 38)
        Me.txtPrk95.Name = "txtPrk95"
        Me.txtPrk95.Size = New System.Drawing.Size(432, 13)
        Me.txtPrk95.TabIndex = 21
        Me.txtPrk95.Text = "Признак оформления ПС по контракту, указанному в п. 9.5 настоящей Инструкции"
        '
        'tbPeriodPl
        '
        Me.tbPeriodPl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPeriodPl.HidePromptOnLeave = True
        Me.tbPeriodPl.Location = New System.Drawing.Point(192, 65)
        Me.tbPeriodPl.Name = "tbPeriodPl"
        Me.tbPeriodPl.ReadOnly = True
        Me.tbPeriodPl.Size = New System.Drawing.Size(62, 20)
        Me.tbPeriodPl.TabIndex = 20
        '
        'txtPeriodPl
        '
        Me.txtPeriodPl.AutoSize = True
        Me.txtPeriodPl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtPeriodPl.Location = New System.Drawing.Point(6, 68)
        Me.txtPeriodPl.Name = "txtPeriodPl"
        Me.txtPeriodPl.Size = New System.Drawing.Size(178, 13)
        Me.txtPeriodPl.TabIndex = 1
        Me.txtPeriodPl.Text = "Периодичность платежей (в днях)"
        '
        'gbRAZR
        '
        Me.gbRAZR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbRAZR.Controls.Add(Me.txtD134)
        Me.gbRAZR.Controls.Add(Me.txtD133)
        Me.gbRAZR.Controls.Add(Me.txtD132)
        Me.gbRAZR.Controls.Add(Me.tbD134)
        Me.gbRAZR.Controls.Add(Me.tbD133)
        Me.gbRAZR.Controls.Add(Me.tbD132)
        Me.gbRAZR.Controls.Add(Me.txtD131)
        Me.gbRAZR.Controls.Add(Me.tbD131)
        Me.gbRAZR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbRAZR.Location = New System.Drawing.Point(3, 21)
        Me.gbRAZR.Name = "gbRAZR"
        Me.gbRAZR.Size = New System.Drawing.Size(737, 151)
        Me.gbRAZR.TabIndex = 0
        Me.gbRAZR.TabStop = False
        Me.gbRAZR.Text = "7.1. Сведения о разрешении"
        '
        'txtD134
        '
        Me.txtD134.AutoSize = True
        Me.txtD134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD134.Location = New System.Drawing.Point(6, 114)
        Me.txtD134.Name = "txtD134"
        Me.txtD134.Size = New System.Drawing.Size(172, 13)
        Me.txtD134.TabIndex = 18
        Me.txtD134.Text = "Дата окончания срока действия"
        '
        'txtD133
        '
        Me.txtD133.AutoSize = True
        Me.txtD133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD133.Location = New System.Drawing.Point(6, 88)
        Me.txtD133.Name = "txtD133"
        Me.txtD133.Size = New System.Drawing.Size(145, 13)
        Me.txtD133.TabIndex = 17
        Me.txtD133.Text = "Сумма в валюте контракта"
        '
        'txtD132
        '
        Me.txtD132.AutoSize = True
        Me.txtD132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD132.Location = New System.Drawing.Point(6, 62)
        Me.txtD132.Name = "txtD132"
        Me.txtD132.Size = New System.Drawing.Size(138, 13)
        Me.txtD132.TabIndex = 16
        Me.txtD132.Text = "Дата выдачи разрешения"
        '
        'tbD134
        '
        Me.tbD134.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD134.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD134.HidePromptOnLeave = True
        Me.tbD134.Location = New System.Drawing.Point(192, 111)
        Me.tbD134.Mask = "00\/00\/0000"
        Me.tbD134.Name = "tbD134"
        Me.tbD134.ReadOnly = True
        Me.tbD134.Size = New System.Drawing.Size(97, 20)
        Me.tbD134.TabIndex = 12
        '
        'tbD133
        '
        Me.tbD133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD133.Location = New System.Drawing.Point(192, 85)
        Me.tbD133.MaxLength = 34
        Me.tbD133.Name = "tbD133"
        Me.tbD133.ReadOnly = True
        Me.tbD133.Size = New System.Drawing.Size(161, 20)
        Me.tbD133.TabIndex = 8
        '
        'tbD132
        '
        Me.tbD132.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD132.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD132.HidePromptOnLeave = True
        Me.tbD132.Location = New System.Drawing.Point(192, 59)
        Me.tbD132.Mask = "00\/00\/0000"
        Me.tbD132.Name = "tbD132"
        Me.tbD132.ReadOnly = True
        Me.tbD132.Size = New System.Drawing.Size(97, 20)
        Me.tbD132.TabIndex = 4
        '
        'txtD131
        '
        Me.txtD131.AutoSize = True
        Me.txtD131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD131.Location = New System.Drawing.Point(6, 36)
        Me.txtD131.Name = "txtD131"
        Me.txtD131.Size = New System.Drawing.Size(106, 13)
        Me.txtD131.TabIndex = 1
        Me.txtD131.Text = "Номер разрешения"
        '
        'tbD131
        '
        Me.tbD131.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD131.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD131.Location = New System.Drawing.Point(192, 33)
        Me.tbD131.MaxLength = 200
        Me.tbD131.Name = "tbD131"
        Me.tbD131.ReadOnly = True
        Me.tbD131.Size = New System.Drawing.Size(539, 20)
        Me.tbD131.TabIndex = 0
        '
        'tabOplata
        '
        Me.tabOplata.Controls.Add(Me.gvOPLATA)
        Me.tabOplata.Location = New System.Drawing.Point(4, 94)
        Me.tabOplata.Name = "tabOplata"
        Me.tabOplata.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOplata.Size = New System.Drawing.Size(743, 304)
        Me.tabOplata.TabIndex = 7
        Me.tabOplata.Text = "Сведения о платежах"
        Me.tabOplata.UseVisualStyleBackColor = True
        '
        'gvOPLATA
        '
        Me.gvOPLATA.AllowUserToAddRows = False
        Me.gvOPLATA.AllowUserToDeleteRows = False
        Me.gvOPLATA.AllowUserToOrderColumns = True
        Me.gvOPLATA.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightGray
        Me.gvOPLATA.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.gvOPLATA.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvOPLATA.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gvOPLATA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvOPLATA.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D201, Me.D202, Me.D203, Me.D204, Me.D205, Me.D206, Me.D207, Me.D208, Me.D209, Me.D210, Me.D211, Me.D212, Me.D298, Me.OPLATA_REGN0, Me.OPLATA_DATE, Me.OPLATA_FIXPL, Me.XML_VBK_OPLATA_ID})
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvOPLATA.DefaultCellStyle = DataGridViewCellStyle22
        Me.gvOPLATA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvOPLATA.Legend = Nothing
        Me.gvOPLATA.Location = New System.Drawing.Point(3, 3)
        Me.gvOPLATA.Name = "gvOPLATA"
        Me.gvOPLATA.ReadOnly = True
        Me.gvOPLATA.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvOPLATA.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.gvOPLATA.RowHeadersVisible = False
        Me.gvOPLATA.RowHeadersWidth = 35
        Me.gvOPLATA.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvOPLATA.RowsDefaultCellStyle = DataGridViewCellStyle24
        Me.gvOPLATA.RowTemplate.Height = 19
        Me.gvOPLATA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvOPLATA.Size = New System.Drawing.Size(737, 298)
        Me.gvOPLATA.TabIndex = 0
        '
        'D201
        '
        Me.D201.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D201.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D201.DataPropertyName = "D201"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.DefaultCellStyle = DataGridViewCellStyle25
        Me.D201.Frozen = True
        Me.D201.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.HeaderText = "№ п/п"
        Me.D201.Name = "D201"
        Me.D201.ReadOnly = True
        Me.D201.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D201.Width = 50
        '
        'D202
        '
        Me.D202.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D202.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D202.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D202.DataPropertyName = "D202"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D202.DefaultCellStyle = DataGridViewCellStyle26
        Me.D202.HeaderText = "Дата операции"
        Me.D202.Name = "D202"
        Me.D202.ReadOnly = True
        Me.D202.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D202.Width = 89
        '
        'D203
        '
        Me.D203.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D203.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D203.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D203.DataPropertyName = "D203"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D203.DefaultCellStyle = DataGridViewCellStyle27
        Me.D203.HeaderText = "Направление платежа"
        Me.D203.Name = "D203"
        Me.D203.ReadOnly = True
        Me.D203.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D203.Width = 93
        '
        'D204
        '
        Me.D204.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D204.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D204.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D204.DataPropertyName = "D204"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D204.DefaultCellStyle = DataGridViewCellStyle28
        Me.D204.HeaderText = "Код вида валютной операции"
        Me.D204.Name = "D204"
        Me.D204.ReadOnly = True
        Me.D204.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D204.Width = 86
        '
        'D205
        '
        Me.D205.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D205.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D205.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D205.DataPropertyName = "D205"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D205.DefaultCellStyle = DataGridViewCellStyle29
        Me.D205.HeaderText = "Код валюты платежа"
        Me.D205.Name = "D205"
        Me.D205.ReadOnly = True
        Me.D205.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D205.Width = 75
        '
        'D206
        '
        Me.D206.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D206.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D206.DataPropertyName = "D206"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D206.DefaultCellStyle = DataGridViewCellStyle30
        Me.D206.HeaderText = "Сумма в валюте платежа"
        Me.D206.Name = "D206"
        Me.D206.ReadOnly = True
        Me.D206.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D207
        '
        Me.D207.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D207.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D207.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D207.DataPropertyName = "D207"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D207.DefaultCellStyle = DataGridViewCellStyle31
        Me.D207.HeaderText = "Код валюты контракта"
        Me.D207.Name = "D207"
        Me.D207.ReadOnly = True
        Me.D207.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D207.Width = 75
        '
        'D208
        '
        Me.D208.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D208.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D208.DataPropertyName = "D208"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D208.DefaultCellStyle = DataGridViewCellStyle32
        Me.D208.HeaderText = "Сумма в валюте контракта"
        Me.D208.Name = "D208"
        Me.D208.ReadOnly = True
        Me.D208.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D209
        '
        Me.D209.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D209.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D209.DataPropertyName = "D209"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D209.DefaultCellStyle = DataGridViewCellStyle33
        Me.D209.HeaderText = "Срок исполнения нерезидентом обязательств"
        Me.D209.Name = "D209"
        Me.D209.ReadOnly = True
        Me.D209.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D209.Width = 146
        '
        'D210
        '
        Me.D210.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D210.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D210.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D210.DataPropertyName = "D210"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D210.DefaultCellStyle = DataGridViewCellStyle34
        Me.D210.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.D210.Name = "D210"
        Me.D210.ReadOnly = True
        Me.D210.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D210.Width = 168
        '
        'D211
        '
        Me.D211.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D211.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D211.DataPropertyName = "D211"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D211.DefaultCellStyle = DataGridViewCellStyle35
        Me.D211.HeaderText = "Признак изменения записи"
        Me.D211.MinimumWidth = 25
        Me.D211.Name = "D211"
        Me.D211.ReadOnly = True
        Me.D211.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D211.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D211.Width = 90
        '
        'D212
        '
        Me.D212.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D212.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D212.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D212.DataPropertyName = "D212"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D212.DefaultCellStyle = DataGridViewCellStyle36
        Me.D212.HeaderText = "Код страны банка - нерезидента"
        Me.D212.Name = "D212"
        Me.D212.ReadOnly = True
        Me.D212.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D212.Width = 89
        '
        'D298
        '
        Me.D298.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D298.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D298.DataPropertyName = "D298"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D298.DefaultCellStyle = DataGridViewCellStyle37
        Me.D298.HeaderText = "Примечание"
        Me.D298.Name = "D298"
        Me.D298.ReadOnly = True
        Me.D298.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D298.Width = 105
        '
        'OPLATA_REGN0
        '
        Me.OPLATA_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPLATA_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_REGN0.DefaultCellStyle = DataGridViewCellStyle38
        Me.OPLATA_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.OPLATA_REGN0.Name = "OPLATA_REGN0"
        Me.OPLATA_REGN0.ReadOnly = True
        Me.OPLATA_REGN0.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPLATA_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OPLATA_REGN0.Width = 92
        '
        'OPLATA_DATE
        '
        Me.OPLATA_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPLATA_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_DATE.DefaultCellStyle = DataGridViewCellStyle39
        Me.OPLATA_DATE.HeaderText = "Дата последней корректировки"
        Me.OPLATA_DATE.Name = "OPLATA_DATE"
        Me.OPLATA_DATE.ReadOnly = True
        Me.OPLATA_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPLATA_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'OPLATA_FIXPL
        '
        Me.OPLATA_FIXPL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_FIXPL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_FIXPL.DataPropertyName = "FIXPL"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_FIXPL.DefaultCellStyle = DataGridViewCellStyle40
        Me.OPLATA_FIXPL.HeaderText = "Признак периодического фиксированного платежа"
        Me.OPLATA_FIXPL.Name = "OPLATA_FIXPL"
        Me.OPLATA_FIXPL.ReadOnly = True
        Me.OPLATA_FIXPL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OPLATA_FIXPL.Width = 190
        '
        'XML_VBK_OPLATA_ID
        '
        Me.XML_VBK_OPLATA_ID.AllowUserToSee = False
        Me.XML_VBK_OPLATA_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_OPLATA_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_OPLATA_ID.DataPropertyName = "XML_VBK_OPLATA_ID"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_OPLATA_ID.DefaultCellStyle = DataGridViewCellStyle41
        Me.XML_VBK_OPLATA_ID.HeaderText = "XML_VBK_OPLATA_ID"
        Me.XML_VBK_OPLATA_ID.IsPrimaryKey = True
        Me.XML_VBK_OPLATA_ID.Name = "XML_VBK_OPLATA_ID"
        Me.XML_VBK_OPLATA_ID.ReadOnly = True
        Me.XML_VBK_OPLATA_ID.Visible = False
        Me.XML_VBK_OPLATA_ID.Width = 163
        '
        'tabSprConfirm1
        '
        Me.tabSprConfirm1.Controls.Add(Me.gvPD_III_I)
        Me.tabSprConfirm1.Location = New System.Drawing.Point(4, 94)
        Me.tabSprConfirm1.Name = "tabSprConfirm1"
        Me.tabSprConfirm1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSprConfirm1.Size = New System.Drawing.Size(743, 304)
        Me.tabSprConfirm1.TabIndex = 8
        Me.tabSprConfirm1.Text = "III.I. Сведения о подтверждающих документах"
        Me.tabSprConfirm1.UseVisualStyleBackColor = True
        '
        'gvPD_III_I
        '
        Me.gvPD_III_I.AllowUserToAddRows = False
        Me.gvPD_III_I.AllowUserToDeleteRows = False
        Me.gvPD_III_I.AllowUserToOrderColumns = True
        Me.gvPD_III_I.AllowUserToResizeRows = False
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.LightGray
        Me.gvPD_III_I.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle42
        Me.gvPD_III_I.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPD_III_I.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle43
        Me.gvPD_III_I.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPD_III_I.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D301, Me.D302, Me.D303, Me.D304, Me.D305, Me.D306, Me.D307, Me.D308, Me.D309, Me.D310, Me.D311, Me.D312, Me.D398, Me.SPR_CONFIRM1_REGN0, Me.SPR_CONFIRM1_DATE, Me.XML_VBK_SPR_CONFIRM1_ID, Me.N_RAZDEL_VBK})
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPD_III_I.DefaultCellStyle = DataGridViewCellStyle44
        Me.gvPD_III_I.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvPD_III_I.Legend = Nothing
        Me.gvPD_III_I.Location = New System.Drawing.Point(3, 3)
        Me.gvPD_III_I.Name = "gvPD_III_I"
        Me.gvPD_III_I.ReadOnly = True
        Me.gvPD_III_I.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPD_III_I.RowHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.gvPD_III_I.RowHeadersVisible = False
        Me.gvPD_III_I.RowHeadersWidth = 35
        Me.gvPD_III_I.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPD_III_I.RowsDefaultCellStyle = DataGridViewCellStyle46
        Me.gvPD_III_I.RowTemplate.Height = 19
        Me.gvPD_III_I.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPD_III_I.Size = New System.Drawing.Size(737, 298)
        Me.gvPD_III_I.TabIndex = 1
        '
        'D301
        '
        Me.D301.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D301.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D301.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D301.DataPropertyName = "D301"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D301.DefaultCellStyle = DataGridViewCellStyle47
    End Sub

End Class
