Partial Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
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

        'tabResident
        '
        Me.tabResident.Controls.Add(Me.txtRajon)

        Me.tabResident.Controls.Add(Me.tbSubject)
        Me.tabResident.Controls.Add(Me.txtSubject)

        Me.tabResident.Controls.Add(Me.tbResident)
        Me.tabResident.Controls.Add(Me.txtResident)
        Me.tabResident.Location = New System.Drawing.Point(4, 130)
        Me.tabResident.Name = "tabResident"
        Me.tabResident.Padding = New System.Windows.Forms.Padding(3)
        Me.tabResident.Size = New System.Drawing.Size(743, 269)
        Me.tabResident.TabIndex = 0
        Me.tabResident.Text = "1. Сведения о резиденте"
        Me.tabResident.UseVisualStyleBackColor = True
        '
        'tbRegDate
        '
        Me.tbRegDate.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbRegDate.HidePromptOnLeave = True
        Me.tbRegDate.Location = New System.Drawing.Point(522, 169)
        Me.tbRegDate.Mask = "00\/00\/0000"
        Me.tbRegDate.Name = "tbRegDate"
        Me.tbRegDate.Size = New System.Drawing.Size(97, 20)
        Me.tbRegDate.TabIndex = 35
        Me.tbRegDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRegDate
        '
        Me.txtRegDate.AutoSize = True
        Me.txtRegDate.Location = New System.Drawing.Point(286, 172)
        Me.txtRegDate.Name = "txtRegDate"
        Me.txtRegDate.Size = New System.Drawing.Size(193, 13)
        Me.txtRegDate.TabIndex = 36
        Me.txtRegDate.Text = "Дата внесения записи в гос. реестр"
        '
        'tbKpp
        '
        Me.tbKpp.HidePromptOnLeave = True
        Me.tbKpp.Location = New System.Drawing.Point(259, 195)
        Me.tbKpp.Name = "tbKpp"
        Me.tbKpp.Size = New System.Drawing.Size(79, 20)
        Me.tbKpp.TabIndex = 41
        '
        'tbInn
        '
        Me.tbInn.HidePromptOnLeave = True
        Me.tbInn.Location = New System.Drawing.Point(114, 195)
        Me.tbInn.Name = "tbInn"
        Me.tbInn.Size = New System.Drawing.Size(120, 20)
        Me.tbInn.TabIndex = 40
        '
        'tbRegNum
        '
        Me.tbRegNum.HidePromptOnLeave = True
        Me.tbRegNum.Location = New System.Drawing.Point(114, 169)
        Me.tbRegNum.Name = "tbRegNum"
        Me.tbRegNum.Size = New System.Drawing.Size(120, 20)
        Me.tbRegNum.TabIndex = 31
        '
        'txtInnKppSep
        '
        Me.txtInnKppSep.AutoSize = True
        Me.txtInnKppSep.Location = New System.Drawing.Point(241, 198)
        Me.txtInnKppSep.Name = "txtInnKppSep"
        Me.txtInnKppSep.Size = New System.Drawing.Size(12, 13)
        Me.txtInnKppSep.TabIndex = 23
        Me.txtInnKppSep.Text = "/"
        '
        'tbInnKpp
        '
        Me.tbInnKpp.AutoSize = True
        Me.tbInnKpp.Location = New System.Drawing.Point(6, 198)
        Me.tbInnKpp.Name = "tbInnKpp"
        Me.tbInnKpp.Size = New System.Drawing.Size(65, 13)
        Me.tbInnKpp.TabIndex = 21
        Me.tbInnKpp.Text = "ИНН / КПП"
        '
        'txtRegNum
        '
        Me.txtRegNum.AutoSize = True
        Me.txtRegNum.Location = New System.Drawing.Point(6, 172)
        Me.txtRegNum.Name = "txtRegNum"
        Me.txtRegNum.Size = New System.Drawing.Size(36, 13)
        Me.txtRegNum.TabIndex = 18
        Me.txtRegNum.Text = "ОГРН"
        '
        'tbOfis
        '
        Me.tbOfis.Location = New System.Drawing.Point(634, 129)
        Me.tbOfis.MaxLength = 200
        Me.tbOfis.Name = "tbOfis"
        Me.tbOfis.Size = New System.Drawing.Size(95, 20)
        Me.tbOfis.TabIndex = 17
        '
        'txtOfis
        '
        Me.txtOfis.AutoSize = True
        Me.txtOfis.Location = New System.Drawing.Point(537, 132)
        Me.txtOfis.Name = "txtOfis"
        Me.txtOfis.Size = New System.Drawing.Size(91, 13)
        Me.txtOfis.TabIndex = 16
        Me.txtOfis.Text = "Офис (квартира)"
        '
        'tbKorpus
        '
        Me.tbKorpus.Location = New System.Drawing.Point(391, 129)
        Me.tbKorpus.MaxLength = 200
        Me.tbKorpus.Name = "tbKorpus"
        Me.tbKorpus.Size = New System.Drawing.Size(95, 20)
        Me.tbKorpus.TabIndex = 15
        '
        'txtKorpus
        '
        Me.txtKorpus.AutoSize = True
        Me.txtKorpus.Location = New System.Drawing.Point(286, 132)
        Me.txtKorpus.Name = "txtKorpus"
        Me.txtKorpus.Size = New System.Drawing.Size(99, 13)
        Me.txtKorpus.TabIndex = 14
        Me.txtKorpus.Text = "Корпус (строение)"
        '
        'tbDom
        '
        Me.tbDom.Location = New System.Drawing.Point(139, 129)
        Me.tbDom.MaxLength = 200
        Me.tbDom.Name = "tbDom"
        Me.tbDom.Size = New System.Drawing.Size(95, 20)
        Me.tbDom.TabIndex = 14
        '
        'txtDom
        '
        Me.txtDom.AutoSize = True
        Me.txtDom.Location = New System.Drawing.Point(6, 132)
        Me.txtDom.Name = "txtDom"
        Me.txtDom.Size = New System.Drawing.Size(127, 13)
        Me.txtDom.TabIndex = 12
        Me.txtDom.Text = "Номер дома (владение)"
        '
        'tbNPunkt
        '
        Me.tbNPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNPunkt.Location = New System.Drawing.Point(522, 77)
        Me.tbNPunkt.MaxLength = 500
        Me.tbNPunkt.Name = "tbNPunkt"
        Me.tbNPunkt.Size = New System.Drawing.Size(207, 20)
        Me.tbNPunkt.TabIndex = 11
        '
        'txtNPunkt
        '
        Me.txtNPunkt.AutoSize = True
        Me.txtNPunkt.Location = New System.Drawing.Point(388, 80)
        Me.txtNPunkt.Name = "txtNPunkt"
        Me.txtNPunkt.Size = New System.Drawing.Size(102, 13)
        Me.txtNPunkt.TabIndex = 10
        Me.txtNPunkt.Text = "Населенный пункт"
        '
        'tbUlica
        '
        Me.tbUlica.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUlica.Location = New System.Drawing.Point(114, 103)
        Me.tbUlica.MaxLength = 500
        Me.tbUlica.Name = "tbUlica"
        Me.tbUlica.Size = New System.Drawing.Size(615, 20)
        Me.tbUlica.TabIndex = 13
        '
        'txtUlica
        '
        Me.txtUlica.AutoSize = True
        Me.txtUlica.Location = New System.Drawing.Point(6, 106)
        Me.txtUlica.Name = "txtUlica"
        Me.txtUlica.Size = New System.Drawing.Size(39, 13)
        Me.txtUlica.TabIndex = 8
        Me.txtUlica.Text = "Улица"
        '
        'tbGorod
        '
        Me.tbGorod.Location = New System.Drawing.Point(114, 77)
        Me.tbGorod.MaxLength = 500
        Me.tbGorod.Name = "tbGorod"
        Me.tbGorod.Size = New System.Drawing.Size(246, 20)
        Me.tbGorod.TabIndex = 7
        '
        'txtGorod
        '
        Me.txtGorod.AutoSize = True
        Me.txtGorod.Location = New System.Drawing.Point(6, 80)
        Me.txtGorod.Name = "txtGorod"
        Me.txtGorod.Size = New System.Drawing.Size(37, 13)
        Me.txtGorod.TabIndex = 6
        Me.txtGorod.Text = "Город"
        '
        'tbRajon
        '
        Me.tbRajon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRajon.Location = New System.Drawing.Point(522, 51)
        Me.tbRajon.MaxLength = 500
        Me.tbRajon.Name = "tbRajon"
        Me.tbRajon.Size = New System.Drawing.Size(207, 20)
        Me.tbRajon.TabIndex = 5
        '
        'txtRajon
        '
        Me.txtRajon.AutoSize = True
        Me.txtRajon.Location = New System.Drawing.Point(388, 54)
        Me.txtRajon.Name = "txtRajon"
        Me.txtRajon.Size = New System.Drawing.Size(38, 13)
        Me.txtRajon.TabIndex = 4
        Me.txtRajon.Text = "Район"
        '
        'tbSubject
        '
        Me.tbSubject.Location = New System.Drawing.Point(114, 51)
        Me.tbSubject.MaxLength = 500
        Me.tbSubject.Name = "tbSubject"
        Me.tbSubject.Size = New System.Drawing.Size(246, 20)
        Me.tbSubject.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.AutoSize = True
        Me.txtSubject.Location = New System.Drawing.Point(6, 54)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(70, 13)
        Me.txtSubject.TabIndex = 2
        Me.txtSubject.Text = "Субъект РФ"
        '
        'tbResident
        '
        Me.tbResident.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbResident.Location = New System.Drawing.Point(114, 11)
        Me.tbResident.MaxLength = 600
        Me.tbResident.Name = "tbResident"
        Me.tbResident.Size = New System.Drawing.Size(615, 20)
        Me.tbResident.TabIndex = 1
        '
        'txtResident
        '
        Me.txtResident.AutoSize = True
        Me.txtResident.Location = New System.Drawing.Point(6, 14)
        Me.txtResident.Name = "txtResident"
        Me.txtResident.Size = New System.Drawing.Size(83, 13)
        Me.txtResident.TabIndex = 0
        Me.txtResident.Text = "Наименование"
        '
        'tabInPart
        '
        Me.tabInPart.Controls.Add(Me.flowSearchExistsPartners)
        Me.tabInPart.Controls.Add(Me.gvIN_PART)
        Me.tabInPart.Controls.Add(Me.gbMainInPart)
        Me.tabInPart.Location = New System.Drawing.Point(4, 130)
        Me.tabInPart.Name = "tabInPart"
        Me.tabInPart.Padding = New System.Windows.Forms.Padding(3)
        Me.tabInPart.Size = New System.Drawing.Size(743, 269)
        Me.tabInPart.TabIndex = 1
        Me.tabInPart.Text = "2. Реквизиты нерезидента (нерезидентов)"
        Me.tabInPart.UseVisualStyleBackColor = True
        '
        'flowSearchExistsPartners
        '
        Me.flowSearchExistsPartners.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.flowSearchExistsPartners.AutoSize = True
        Me.flowSearchExistsPartners.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flowSearchExistsPartners.Controls.Add(Me.bAdd_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bEdit_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bRemove_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bUp_InPart)
        Me.flowSearchExistsPartners.Controls.Add(Me.bDown_InPart)
        Me.flowSearchExistsPartners.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flowSearchExistsPartners.Location = New System.Drawing.Point(704, 151)
        Me.flowSearchExistsPartners.Name = "flowSearchExistsPartners"
        Me.flowSearchExistsPartners.Size = New System.Drawing.Size(32, 145)
        Me.flowSearchExistsPartners.TabIndex = 10
        '
        'gvIN_PART
        '
        Me.gvIN_PART.AllowUserToAddRows = False
        Me.gvIN_PART.AllowUserToDeleteRows = False
        Me.gvIN_PART.AllowUserToOrderColumns = True
        Me.gvIN_PART.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gvIN_PART.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gvIN_PART.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvIN_PART.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvIN_PART.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gvIN_PART.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvIN_PART.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_IN_PART_ID, Me.D101, Me.D102, Me.D103, Me.PRIZ_AFFILIATED, Me.PARTNER_ID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvIN_PART.DefaultCellStyle = DataGridViewCellStyle3
        Me.gvIN_PART.Legend = Nothing
        Me.gvIN_PART.Location = New System.Drawing.Point(7, 151)
        Me.gvIN_PART.Name = "gvIN_PART"
        Me.gvIN_PART.ReadOnly = True
        Me.gvIN_PART.ResetSettinsOnVersion = "22.4"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvIN_PART.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gvIN_PART.RowHeadersWidth = 50
        Me.gvIN_PART.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvIN_PART.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gvIN_PART.RowsNumbering = True
        Me.gvIN_PART.RowTemplate.Height = 19
        Me.gvIN_PART.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvIN_PART.Size = New System.Drawing.Size(691, 223)
        Me.gvIN_PART.TabIndex = 0
        '
        'XML_VBK_IN_PART_ID
        '
        Me.XML_VBK_IN_PART_ID.AllowUserToSee = False
        Me.XML_VBK_IN_PART_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_IN_PART_ID.DataPropertyName = "XML_VBK_IN_PART_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_IN_PART_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.XML_VBK_IN_PART_ID.HeaderText = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.IsPrimaryKey = True
        Me.XML_VBK_IN_PART_ID.Name = "XML_VBK_IN_PART_ID"
        Me.XML_VBK_IN_PART_ID.ReadOnly = True
        Me.XML_VBK_IN_PART_ID.Visible = False
        '
        'D101
        '
        Me.D101.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D101.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D101.DataPropertyName = "D101"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D101.DefaultCellStyle = DataGridViewCellStyle7
        Me.D101.FillWeight = 150.0!
        Me.D101.HeaderText = "Наименование"
        Me.D101.Name = "D101"
        Me.D101.ReadOnly = True
        Me.D101.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D102
        '
        Me.D102.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.D102.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D102.DataPropertyName = "D102"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D102.DefaultCellStyle = DataGridViewCellStyle8
        Me.D102.HeaderText = "Наименование страны"
        Me.D102.Name = "D102"
        Me.D102.ReadOnly = True
        Me.D102.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D103
        '
        Me.D103.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D103.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D103.DataPropertyName = "D103"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D103.DefaultCellStyle = DataGridViewCellStyle9
        Me.D103.FillWeight = 72.0!
        Me.D103.HeaderText = "Код страны"
        Me.D103.Name = "D103"
        Me.D103.ReadOnly = True
        Me.D103.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D103.Width = 60
        '
        'PRIZ_AFFILIATED
        '
        Me.PRIZ_AFFILIATED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_AFFILIATED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_AFFILIATED.DataPropertyName = "PRIZ_AFFILIATED"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.DefaultCellStyle = DataGridViewCellStyle10
        Me.PRIZ_AFFILIATED.HeaderText = "Признак аффилированного лица"
        Me.PRIZ_AFFILIATED.Name = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.ReadOnly = True
        Me.PRIZ_AFFILIATED.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_AFFILIATED.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PRIZ_AFFILIATED.Width = 117
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle11
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PARTNER_ID.Visible = False
        '
        'gbMainInPart
        '
        Me.gbMainInPart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMainInPart.Controls.Add(Me.txtD103)
        Me.gbMainInPart.Controls.Add(Me.txtD102)
        Me.gbMainInPart.Controls.Add(Me.txtD101)
        Me.gbMainInPart.Controls.Add(Me.txtD101_DESC)
        Me.gbMainInPart.Controls.Add(Me.txtD103_DESC)
        Me.gbMainInPart.Controls.Add(Me.txtD102_DESC)
        Me.gbMainInPart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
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
        Me.txtD103.TabIndex = 34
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
        Me.txtD102.TabIndex = 33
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
        Me.txtD101.TabIndex = 32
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
        Me.tabDogovor.Controls.Add(Me.cbD112)
        Me.tabDogovor.Controls.Add(Me.txtD112)
        Me.tabDogovor.Controls.Add(Me.tbD111)
        Me.tabDogovor.Controls.Add(Me.tbD110)
        Me.tabDogovor.Controls.Add(Me.txtD110)
        Me.tabDogovor.Controls.Add(Me.txtD111)
        Me.tabDogovor.Location = New System.Drawing.Point(4, 130)
        Me.tabDogovor.Name = "tabDogovor"
        Me.tabDogovor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDogovor.Size = New System.Drawing.Size(743, 269)
        Me.tabDogovor.TabIndex = 2
        Me.tabDogovor.Text = "3.1. Общие сведения о кредитном договоре"
        Me.tabDogovor.UseVisualStyleBackColor = True
        '
        'cbD107
        '
        Me.cbD107.Location = New System.Drawing.Point(108, 66)
        Me.cbD107.Name = "cbD107"
        Me.cbD107.Size = New System.Drawing.Size(97, 21)
        Me.cbD107.TabIndex = 3
        '
        'tbD109
        '
        Me.tbD109.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD109.HidePromptOnLeave = True
        Me.tbD109.Location = New System.Drawing.Point(316, 136)
        Me.tbD109.Mask = "00\/00\/0000"
        Me.tbD109.Name = "tbD109"
        Me.tbD109.Size = New System.Drawing.Size(97, 20)
        Me.tbD109.TabIndex = 5
        Me.tbD109.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbD105
        '
        Me.tbD105.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbD105.HidePromptOnLeave = True
        Me.tbD105.Location = New System.Drawing.Point(545, 31)
        Me.tbD105.Mask = "00\/00\/0000"
        Me.tbD105.Name = "tbD105"
        Me.tbD105.Size = New System.Drawing.Size(97, 20)
        Me.tbD105.TabIndex = 2
        Me.tbD105.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtD106
        '
        Me.txtD106.AutoSize = True
        Me.txtD106.Location = New System.Drawing.Point(220, 69)
        Me.txtD106.Name = "txtD106"
        Me.txtD106.Size = New System.Drawing.Size(125, 13)
        Me.txtD106.TabIndex = 72
        Me.txtD106.Text = "Наименование валюты"
        '
        'txtD109
        '
        Me.txtD109.AutoSize = True
        Me.txtD109.Location = New System.Drawing.Point(7, 139)
        Me.txtD109.Name = "txtD109"
        Me.txtD109.Size = New System.Drawing.Size(303, 13)
        Me.txtD109.TabIndex = 71
        Me.txtD109.Text = "Дата завершения исполнения обязательств по контракту"
        '
        'tbD108
        '
        Me.tbD108.Location = New System.Drawing.Point(108, 101)
        Me.tbD108.Name = "tbD108"
        Me.tbD108.Size = New System.Drawing.Size(161, 20)
        Me.tbD108.TabIndex = 4
        '
        'txtD108
        '
        Me.txtD108.AutoSize = True
        Me.txtD108.Location = New System.Drawing.Point(7, 104)
        Me.txtD108.Name = "txtD108"
        Me.txtD108.Size = New System.Drawing.Size(96, 13)
        Me.txtD108.TabIndex = 69
        Me.txtD108.Text = "Сумма контракта"
        '
        'txtD107
        '
        Me.txtD107.AutoSize = True
        Me.txtD107.Location = New System.Drawing.Point(7, 69)
        Me.txtD107.Name = "txtD107"
        Me.txtD107.Size = New System.Drawing.Size(68, 13)
        Me.txtD107.TabIndex = 68
        Me.txtD107.Text = "Код валюты"
        '
        'txtD105
        '
        Me.txtD105.AutoSize = True
        Me.txtD105.Location = New System.Drawing.Point(506, 34)
        Me.txtD105.Name = "txtD105"
        Me.txtD105.Size = New System.Drawing.Size(33, 13)
        Me.txtD105.TabIndex = 67
        Me.txtD105.Text = "Дата"
        '
        'tbD104
        '
        Me.tbD104.Location = New System.Drawing.Point(108, 31)
        Me.tbD104.Name = "tbD104"
        Me.tbD104.Size = New System.Drawing.Size(305, 20)
        Me.tbD104.TabIndex = 0
        '
        'txtD104
        '
        Me.txtD104.AutoSize = True
        Me.txtD104.Location = New System.Drawing.Point(7, 34)
        Me.txtD104.Name = "txtD104"
        Me.txtD104.Size = New System.Drawing.Size(41, 13)
        Me.txtD104.TabIndex = 65
        Me.txtD104.Text = "Номер"
        '
        'cbD112
        '
        Me.cbD112.FormattingEnabled = True
        Me.cbD112.Location = New System.Drawing.Point(474, 259)
        Me.cbD112.Name = "cbD112"
        Me.cbD112.Size = New System.Drawing.Size(168, 21)
        Me.cbD112.TabIndex = 8
        '
        'txtD112
        '
        Me.txtD112.AutoSize = True
        Me.txtD112.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD112.Location = New System.Drawing.Point(7, 262)
        Me.txtD112.Name = "txtD112"
        Me.txtD112.Size = New System.Drawing.Size(438, 13)
        Me.txtD112.TabIndex = 54
        Me.txtD112.Text = "Код срока привлечения (предоставления) денежных средств в виде кредита (займа)"
        '
        'tbD111
        '
        Me.tbD111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD111.Location = New System.Drawing.Point(474, 224)
        Me.tbD111.Name = "tbD111"
        Me.tbD111.Size = New System.Drawing.Size(168, 20)
        Me.tbD111.TabIndex = 7
        Me.tbD111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tbD110
        '
        Me.tbD110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD110.Location = New System.Drawing.Point(474, 189)
        Me.tbD110.Name = "tbD110"
        Me.tbD110.Size = New System.Drawing.Size(168, 20)
        Me.tbD110.TabIndex = 6
        Me.tbD110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtD110
        '
        Me.txtD110.AutoSize = True
        Me.txtD110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD110.Location = New System.Drawing.Point(7, 192)
        Me.txtD110.Name = "txtD110"
        Me.txtD110.Size = New System.Drawing.Size(366, 13)
        Me.txtD110.TabIndex = 51
        Me.txtD110.Text = "Сумма, которая подлежит зачислению на счета в банке - нерезиденте"
        '
        'txtD111
        '
        Me.txtD111.AutoSize = True
        Me.txtD111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtD111.Location = New System.Drawing.Point(7, 227)
        Me.txtD111.Name = "txtD111"
        Me.txtD111.Size = New System.Drawing.Size(236, 13)
        Me.txtD111.TabIndex = 50
        Me.txtD111.Text = "Сумма погашения за счет валютной выручки"
        '
        'tabTransh
        '
        Me.tabTransh.Controls.Add(Me.gvTRANSH)
        Me.tabTransh.Controls.Add(Me.txtTransh)
        Me.tabTransh.Location = New System.Drawing.Point(4, 130)
        Me.tabTransh.Name = "tabTransh"
        Me.tabTransh.Padding = New System.Windows.Forms.Padding(3)
        Me.tabTransh.Size = New System.Drawing.Size(743, 269)
        Me.tabTransh.TabIndex = 12
        Me.tabTransh.Text = "3.2. Информация о траншах"
        Me.tabTransh.UseVisualStyleBackColor = True
        '
        'gvTRANSH
        '
        Me.gvTRANSH.AllowUserToAddRows = False
        Me.gvTRANSH.AllowUserToDeleteRows = False
        Me.gvTRANSH.AllowUserToOrderColumns = True
        Me.gvTRANSH.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightGray
        Me.gvTRANSH.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.gvTRANSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvTRANSH.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvTRANSH.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvTRANSH.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.gvTRANSH.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvTRANSH.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_TRANSH_ID, Me.D113, Me.D114, Me.D115, Me.D116, Me.D117})
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvTRANSH.DefaultCellStyle = DataGridViewCellStyle14
        Me.gvTRANSH.Legend = Nothing
        Me.gvTRANSH.Location = New System.Drawing.Point(3, 42)
        Me.gvTRANSH.Name = "gvTRANSH"
        Me.gvTRANSH.ReadOnly = True
        Me.gvTRANSH.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvTRANSH.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gvTRANSH.RowHeadersWidth = 50
        Me.gvTRANSH.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvTRANSH.RowsDefaultCellStyle = DataGridViewCellStyle16
        Me.gvTRANSH.RowsNumbering = True
        Me.gvTRANSH.RowTemplate.Height = 19
        Me.gvTRANSH.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvTRANSH.Size = New System.Drawing.Size(737, 404)
        Me.gvTRANSH.TabIndex = 64
        '
        'XML_VBK_TRANSH_ID
        '
        Me.XML_VBK_TRANSH_ID.AllowUserToSee = False
        Me.XML_VBK_TRANSH_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_TRANSH_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_TRANSH_ID.DataPropertyName = "XML_VBK_TRANSH_ID"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_TRANSH_ID.DefaultCellStyle = DataGridViewCellStyle17
        Me.XML_VBK_TRANSH_ID.HeaderText = "XML_VBK_TRANSH_ID"
        Me.XML_VBK_TRANSH_ID.IsPrimaryKey = True
        Me.XML_VBK_TRANSH_ID.Name = "XML_VBK_TRANSH_ID"
        Me.XML_VBK_TRANSH_ID.ReadOnly = True
        Me.XML_VBK_TRANSH_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_TRANSH_ID.Visible = False
        '
        'D113
        '
        Me.D113.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D113.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D113.DataPropertyName = "D113"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D113.DefaultCellStyle = DataGridViewCellStyle18
        Me.D113.FillWeight = 120.0!
        Me.D113.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D113.HeaderText = "Наименование валюты кредитного договора"
        Me.D113.Name = "D113"
        Me.D113.ReadOnly = True
        Me.D113.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D113.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D114
        '
        Me.D114.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D114.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D114.DataPropertyName = "D114"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D114.DefaultCellStyle = DataGridViewCellStyle19
        Me.D114.HeaderText = "Код валюты договора"
        Me.D114.Name = "D114"
        Me.D114.ReadOnly = True
        Me.D114.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D114.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D114.Width = 69
        '
        'D115
        '
        Me.D115.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D115.DataPropertyName = "D115"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D115.DefaultCellStyle = DataGridViewCellStyle20
        Me.D115.HeaderText = "Сумма транша"
        Me.D115.Name = "D115"
        Me.D115.ReadOnly = True
        Me.D115.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D115.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D116
        '
        Me.D116.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D116.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D116.DataPropertyName = "D116"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D116.DefaultCellStyle = DataGridViewCellStyle21
        Me.D116.HeaderText = "Код срока привлечения (предоставления) транша"
        Me.D116.Name = "D116"
        Me.D116.ReadOnly = True
        Me.D116.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D116.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D116.Width = 171
        '
        'D117
        '
        Me.D117.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D117.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D117.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D117.DataPropertyName = "D117"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D117.DefaultCellStyle = DataGridViewCellStyle22
        Me.D117.HeaderText = "Ожидаемая дата поступления транша"
        Me.D117.Name = "D117"
        Me.D117.ReadOnly = True
        Me.D117.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D117.Width = 130
        '
        'txtTransh
        '
        Me.txtTransh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTransh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTransh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtTransh.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.txtTransh.Location = New System.Drawing.Point(0, 13)
        Me.txtTransh.Name = "txtTransh"
        Me.txtTransh.Size = New System.Drawing.Size(741, 23)
        Me.txtTransh.TabIndex = 63
        Me.txtTransh.Text = "3.2. Сведения о сумме и сроках привлечения (предоставления) траншей по кредитному" & _
    " договору"
        Me.txtTransh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabPsPerevod
        '
        Me.tabPsPerevod.Controls.Add(Me.bEdit_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bDown_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bUp_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bRemove_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.bAdd_PsPerevod)
        Me.tabPsPerevod.Controls.Add(Me.gvPS_PEREVOD)
        Me.tabPsPerevod.Location = New System.Drawing.Point(4, 130)
        Me.tabPsPerevod.Name = "tabPsPerevod"
        Me.tabPsPerevod.Size = New System.Drawing.Size(743, 269)
        Me.tabPsPerevod.TabIndex = 3
        Me.tabPsPerevod.Text = "4. Сведения о постановке на учет, переводе и снятии с учета"
        Me.tabPsPerevod.UseVisualStyleBackColor = True
        '
        'gvPS_PEREVOD
        '
        Me.gvPS_PEREVOD.AllowUserToAddRows = False
        Me.gvPS_PEREVOD.AllowUserToDeleteRows = False
        Me.gvPS_PEREVOD.AllowUserToOrderColumns = True
        Me.gvPS_PEREVOD.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_PEREVOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.gvPS_PEREVOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gvPS_PEREVOD.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvPS_PEREVOD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.gvPS_PEREVOD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPS_PEREVOD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_PEREVOD_ID, Me.D119, Me.D120, Me.D121, Me.D122})
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPS_PEREVOD.DefaultCellStyle = DataGridViewCellStyle25
        Me.gvPS_PEREVOD.Legend = Nothing
        Me.gvPS_PEREVOD.Location = New System.Drawing.Point(8, 34)
        Me.gvPS_PEREVOD.Name = "gvPS_PEREVOD"
        Me.gvPS_PEREVOD.ReadOnly = True
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPS_PEREVOD.RowHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.gvPS_PEREVOD.RowHeadersWidth = 50
        Me.gvPS_PEREVOD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPS_PEREVOD.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.gvPS_PEREVOD.RowsNumbering = True
        Me.gvPS_PEREVOD.RowTemplate.Height = 19
        Me.gvPS_PEREVOD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPS_PEREVOD.Size = New System.Drawing.Size(690, 502)
        Me.gvPS_PEREVOD.TabIndex = 0
        '
        'XML_VBK_PS_PEREVOD_ID
        '
        Me.XML_VBK_PS_PEREVOD_ID.AllowUserToSee = False
        Me.XML_VBK_PS_PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_PEREVOD_ID.DataPropertyName = "XML_VBK_PS_PEREVOD_ID"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle28
        Me.XML_VBK_PS_PEREVOD_ID.HeaderText = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_PEREVOD_ID.Name = "XML_VBK_PS_PEREVOD_ID"
        Me.XML_VBK_PS_PEREVOD_ID.ReadOnly = True
        Me.XML_VBK_PS_PEREVOD_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_PS_PEREVOD_ID.Visible = False
        '
        'D119
        '
        Me.D119.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D119.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D119.DataPropertyName = "D119"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D119.DefaultCellStyle = DataGridViewCellStyle29
        Me.D119.HeaderText = "Регистрационный номер банка УК"
        Me.D119.Name = "D119"
        Me.D119.ReadOnly = True
        Me.D119.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D120
        '
        Me.D120.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D120.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D120.DataPropertyName = "D120"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D120.DefaultCellStyle = DataGridViewCellStyle30
        Me.D120.HeaderText = "Дата принятия на обслуживание договора при его переводе"
        Me.D120.Name = "D120"
        Me.D120.ReadOnly = True
        Me.D120.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D121
        '
        Me.D121.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D121.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D121.DataPropertyName = "D121"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D121.DefaultCellStyle = DataGridViewCellStyle31
        Me.D121.HeaderText = "Дата снятия с учета договора"
        Me.D121.Name = "D121"
        Me.D121.ReadOnly = True
        Me.D121.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D122
        '
        Me.D122.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D122.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D122.DataPropertyName = "D122"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D122.DefaultCellStyle = DataGridViewCellStyle32
        Me.D122.HeaderText = "Основание снятия с учета договора"
        Me.D122.Name = "D122"
        Me.D122.ReadOnly = True
        Me.D122.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabPsMod
        '
        Me.tabPsMod.Controls.Add(Me.bEdit_PsMod)
        Me.tabPsMod.Controls.Add(Me.bRemove_PsMod)
        Me.tabPsMod.Controls.Add(Me.bAdd_PsMod)
        Me.tabPsMod.Controls.Add(Me.gvPS_MOD)
        Me.tabPsMod.Location = New System.Drawing.Point(4, 130)
        Me.tabPsMod.Name = "tabPsMod"
        Me.tabPsMod.Size = New System.Drawing.Size(743, 269)
        Me.tabPsMod.TabIndex = 4
        Me.tabPsMod.Text = "5. Сведения о внесении изменений"
        Me.tabPsMod.UseVisualStyleBackColor = True
        '
        'gvPS_MOD
        '
        Me.gvPS_MOD.AllowUserToAddRows = False
        Me.gvPS_MOD.AllowUserToDeleteRows = False
        Me.gvPS_MOD.AllowUserToOrderColumns = True
        Me.gvPS_MOD.AllowUserToResizeRows = False
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.LightGray
        Me.gvPS_MOD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle33
        Me.gvPS_MOD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
