Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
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
        '
        'pnlSaldoFormula
        '
        Me.pnlSaldoFormula.Controls.Add(Me.lbZadolFormula1)
        Me.pnlSaldoFormula.Controls.Add(Me.lbSaldoFormula)
        Me.pnlSaldoFormula.Location = New System.Drawing.Point(3, 141)
        Me.pnlSaldoFormula.Name = "pnlSaldoFormula"
        Me.pnlSaldoFormula.Size = New System.Drawing.Size(830, 131)
        Me.pnlSaldoFormula.TabIndex = 6
        '
        'Label76
        '
        Me.Label76.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label76.Location = New System.Drawing.Point(125, 56)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(15, 15)
        Me.Label76.TabIndex = 61
        Me.Label76.Text = "-"
        '
        'Label74
        '
        Me.Label74.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label74.AutoSize = True
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label74.Location = New System.Drawing.Point(129, 43)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(11, 13)
        Me.Label74.TabIndex = 60
        Me.Label74.Text = ")"
        '
        'Label73
        '
        Me.Label73.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label73.AutoSize = True
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label73.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label73.Location = New System.Drawing.Point(129, 10)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(15, 13)
        Me.Label73.TabIndex = 59
        Me.Label73.Text = "( "
        '
        'Label103
        '
        Me.Label103.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label103.Location = New System.Drawing.Point(128, 112)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(11, 13)
        Me.Label103.TabIndex = 58
        Me.Label103.Text = ")"
        '
        'Label102
        '
        Me.Label102.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label102.Location = New System.Drawing.Point(142, 99)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(449, 13)
        Me.Label102.TabIndex = 57
        Me.Label102.Text = "+ Сумма ПД (уменьшающим обязательства резидента перед нерезидентом)"
        '
        'Label101
        '
        Me.Label101.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label101.Location = New System.Drawing.Point(142, 86)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(350, 13)
        Me.Label101.TabIndex = 56
        Me.Label101.Text = "+ Сумма ПД (увеличивающим обязательства нерезидента) "
        '
        'Label100
        '
        Me.Label100.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label100.Location = New System.Drawing.Point(128, 73)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(223, 13)
        Me.Label100.TabIndex = 55
        Me.Label100.Text = "(     Сумма платежей (всего списано)" & vbCrLf
        '
        'Label99
        '
        Me.Label99.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label99.Location = New System.Drawing.Point(142, 36)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(449, 13)
        Me.Label99.TabIndex = 54
        Me.Label99.Text = "+ Сумма ПД (уменьшающим обязательства нерезидента перед резидентом)"
        '
        'Label98
        '
        Me.Label98.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.Label98.Location = New System.Drawing.Point(142, 23)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(336, 13)
        Me.Label98.TabIndex = 53
        Me.Label98.Text = "+ Сумма ПД (увеличивающим обязательства резидента) "
        '
        'lbZadolFormula1
        '
        Me.lbZadolFormula1.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lbZadolFormula1.AutoSize = True
        Me.lbZadolFormula1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.lbZadolFormula1.Location = New System.Drawing.Point(153, 10)
        Me.lbZadolFormula1.Name = "lbZadolFormula1"
        Me.lbZadolFormula1.Size = New System.Drawing.Size(212, 13)
        Me.lbZadolFormula1.TabIndex = 52
        Me.lbZadolFormula1.Text = "Сумма платежей (всего зачислено)"
        '
        'lbSaldoFormula
        '
        Me.lbSaldoFormula.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
        Me.lbSaldoFormula.AutoSize = True
        Me.lbSaldoFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSaldoFormula.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.lbSaldoFormula.Location = New System.Drawing.Point(3, 9)
        Me.lbSaldoFormula.Name = "lbSaldoFormula"
        Me.lbSaldoFormula.Size = New System.Drawing.Size(124, 13)
        Me.lbSaldoFormula.TabIndex = 51
        Me.lbSaldoFormula.Text = "Сальдо расчётов  = "
        '
        'gridSaldo
        '
        Me.gridSaldo.AllowUserToAddRows = False
        Me.gridSaldo.AllowUserToDeleteRows = False
        Me.gridSaldo.AllowUserToOrderColumns = True
        Me.gridSaldo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridSaldo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridSaldo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gridSaldo.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSaldo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridSaldo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSaldo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn2, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn12, Me.GridViewTextBoxColumn13, Me.GridViewTextBoxColumn31, Me.GridViewTextBoxColumn32, Me.GridViewTextBoxColumn33})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSaldo.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridSaldo.Legend = Nothing
        Me.gridSaldo.Location = New System.Drawing.Point(3, 3)
        Me.gridSaldo.Name = "gridSaldo"
        Me.gridSaldo.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSaldo.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridSaldo.RowHeadersWidth = 35
        Me.gridSaldo.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridSaldo.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.gridSaldo.RowsNumbering = True
        Me.gridSaldo.RowTemplate.Height = 19
        Me.gridSaldo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSaldo.Size = New System.Drawing.Size(832, 132)
        Me.gridSaldo.TabIndex = 5
        '
        'GridViewTextBoxColumn2
        '
        Me.GridViewTextBoxColumn2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn2.DataPropertyName = "KVALK_G2"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle6
        Me.GridViewTextBoxColumn2.HeaderText = "Код валюты контракта"
        Me.GridViewTextBoxColumn2.Name = "GridViewTextBoxColumn2"
        Me.GridViewTextBoxColumn2.ReadOnly = True
        Me.GridViewTextBoxColumn2.Width = 68
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn9.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn9.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn9.DataPropertyName = "SUM_OPL_G3"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle7
        Me.GridViewTextBoxColumn9.HeaderText = "Сумма платежей (всего зачислено)"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Width = 140
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn10.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn10.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn10.DataPropertyName = "SUM_OPL_G4"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "N2"
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle8
        Me.GridViewTextBoxColumn10.HeaderText = "Сумма платежей (всего списано)"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Width = 140
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn12.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn12.DataPropertyName = "SUM_PD_G5"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridViewTextBoxColumn12.HeaderText = "Сумма ПД (увеличивающим обязательства нерезидента) "
        Me.GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        Me.GridViewTextBoxColumn12.ReadOnly = True
        Me.GridViewTextBoxColumn12.Width = 140
        '
        'GridViewTextBoxColumn13
        '
        Me.GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn13.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn13.DataPropertyName = "SUM_PD_G6"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "N2"
        Me.GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridViewTextBoxColumn13.HeaderText = "Сумма ПД (увеличивающим обязательства резидента) "
        Me.GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        Me.GridViewTextBoxColumn13.ReadOnly = True
        Me.GridViewTextBoxColumn13.Width = 140
        '
        'GridViewTextBoxColumn31
        '
        Me.GridViewTextBoxColumn31.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn31.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn31.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn31.DataPropertyName = "SUM_PD_G7"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N2"
        Me.GridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridViewTextBoxColumn31.HeaderText = "Сумма ПД (уменьшающим обязательства нерезидента перед резидентом)"
        Me.GridViewTextBoxColumn31.Name = "GridViewTextBoxColumn31"
        Me.GridViewTextBoxColumn31.ReadOnly = True
        Me.GridViewTextBoxColumn31.Width = 140
        '
        'GridViewTextBoxColumn32
        '
        Me.GridViewTextBoxColumn32.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn32.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn32.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn32.DataPropertyName = "SUM_PD_G8"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N2"
        Me.GridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle12
        Me.GridViewTextBoxColumn32.HeaderText = "Сумма ПД (уменьшающим обязательства резидента перед нерезидентом)"
        Me.GridViewTextBoxColumn32.Name = "GridViewTextBoxColumn32"
        Me.GridViewTextBoxColumn32.ReadOnly = True
        Me.GridViewTextBoxColumn32.Width = 140
        '
        'GridViewTextBoxColumn33
        '
        Me.GridViewTextBoxColumn33.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn33.ContentSpaceChar = ChrW(0)
        Me.GridViewTextBoxColumn33.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn33.DataPropertyName = "SUM_SALDO"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "N2"
        Me.GridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle13
        Me.GridViewTextBoxColumn33.HeaderText = "Сальдо расчётов"
        Me.GridViewTextBoxColumn33.Name = "GridViewTextBoxColumn33"
        Me.GridViewTextBoxColumn33.ReadOnly = True
        Me.GridViewTextBoxColumn33.Width = 140
        '
        'tabDopInfo
        '
        Me.tabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDopInfo.Controls.Add(Me.GroupBox2)
        Me.tabDopInfo.Controls.Add(Me.chkPRIZ_NOT_USE)
        Me.tabDopInfo.Controls.Add(Me.GroupBox11)
        Me.tabDopInfo.Controls.Add(Me.GroupBox10)
        Me.tabDopInfo.Controls.Add(Me.LbForFocus_7)
        Me.tabDopInfo.Controls.Add(Me.GroupBox1)
        Me.tabDopInfo.Location = New System.Drawing.Point(4, 193)
        Me.tabDopInfo.Name = "tabDopInfo"
        Me.tabDopInfo.Size = New System.Drawing.Size(840, 270)
        Me.tabDopInfo.TabIndex = 6
        Me.tabDopInfo.Text = "Дополнительная (справочная) информация"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbDATE_DOC_PRED)
        Me.GroupBox2.Controls.Add(Me.cmbTYPE_DOC_PRED)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(830, 57)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Способ и дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта "
        '
        'tbDATE_DOC_PRED
        '
        Me.tbDATE_DOC_PRED.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDATE_DOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(736, 30)
        Me.tbDATE_DOC_PRED.MaxLength = 10
        Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
        Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(88, 20)
        Me.tbDATE_DOC_PRED.TabIndex = 4
        '
        'cmbTYPE_DOC_PRED
        '
        Me.cmbTYPE_DOC_PRED.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"", "1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде", "0 - контракт поставлен на учет в соответствии с пунктом 5.4 181-И"})
        Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(6, 30)
        Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
        Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(724, 21)
        Me.cmbTYPE_DOC_PRED.TabIndex = 3
        '
        'chkPRIZ_NOT_USE
        '
        Me.chkPRIZ_NOT_USE.AutoSize = True
        Me.chkPRIZ_NOT_USE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_NOT_USE.ForeColor = System.Drawing.Color.DimGray
        Me.chkPRIZ_NOT_USE.Location = New System.Drawing.Point(4, 4)
        Me.chkPRIZ_NOT_USE.Name = "chkPRIZ_NOT_USE"
        Me.chkPRIZ_NOT_USE.Size = New System.Drawing.Size(586, 17)
        Me.chkPRIZ_NOT_USE.TabIndex = 1
        Me.chkPRIZ_NOT_USE.TabStop = False
        Me.chkPRIZ_NOT_USE.Text = "Учтённый контракт не используется. Есть другой (более новый) экземпляр контракта, поставленный на учёт"
        Me.chkPRIZ_NOT_USE.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox11.Controls.Add(Me.tbU_ISB_ID)
        Me.GroupBox11.Controls.Add(Me.Label70)
        Me.GroupBox11.Controls.Add(Me.Label71)
        Me.GroupBox11.Controls.Add(Me.Label72)
        Me.GroupBox11.Controls.Add(Me.tbD_LOAD)
        Me.GroupBox11.Controls.Add(Me.tbD_AUTHORISE)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 236)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(830, 75)
        Me.GroupBox11.TabIndex = 10
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Загрузка информации из информационной системы Банка"
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(212, 44)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(333, 20)
        Me.tbU_ISB_ID.TabIndex = 13
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(8, 44)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(198, 20)
        Me.Label70.TabIndex = 85
        Me.Label70.Text = "Уникальный идентификатор"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(352, 17)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(193, 20)
        Me.Label71.TabIndex = 76
        Me.Label71.Text = "Дата и время авторизации"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(8, 17)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(198, 20)
        Me.Label72.TabIndex = 75
        Me.Label72.Text = "Дата и время загрузки"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(212, 17)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(134, 20)
        Me.tbD_LOAD.TabIndex = 11
        Me.tbD_LOAD.TabStop = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(551, 17)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(134, 20)
        Me.tbD_AUTHORISE.TabIndex = 12
        Me.tbD_AUTHORISE.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox10.Controls.Add(Me.chkPR_SALDO_PDZ)
        Me.GroupBox10.Controls.Add(Me.chkPR_SALDO)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 169)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(830, 61)
        Me.GroupBox10.TabIndex = 8
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Информация для приёма ДТ из ФТС России"
        '
        'chkPR_SALDO_PDZ
        '
        Me.chkPR_SALDO_PDZ.AutoSize = True
        Me.chkPR_SALDO_PDZ.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_SALDO_PDZ.Location = New System.Drawing.Point(20, 38)
        Me.chkPR_SALDO_PDZ.Name = "chkPR_SALDO_PDZ"
        Me.chkPR_SALDO_PDZ.Size = New System.Drawing.Size(465, 17)
        Me.chkPR_SALDO_PDZ.TabIndex = 10
        Me.chkPR_SALDO_PDZ.Text = "Учитывать в расчёте сальдо все ДТ с кодом ПДЗ, загружающиеся в раздел III.II ВБК"
        Me.chkPR_SALDO_PDZ.UseVisualStyleBackColor = True
        '
        'chkPR_SALDO
        '
        Me.chkPR_SALDO.AutoSize = True
        Me.chkPR_SALDO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_SALDO.Location = New System.Drawing.Point(11, 19)
        Me.chkPR_SALDO.Name = "chkPR_SALDO"
        Me.chkPR_SALDO.Size = New System.Drawing.Size(394, 17)
        Me.chkPR_SALDO.TabIndex = 9
        Me.chkPR_SALDO.Text = "Учитывать в расчёте сальдо все ДТ, загружающиеся в раздел III.II ВБК"
        Me.chkPR_SALDO.UseVisualStyleBackColor = True
        '
        'LbForFocus_7
        '
        Me.LbForFocus_7.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.LbForFocus_7.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus_7.Location = New System.Drawing.Point(295, 526)
        Me.LbForFocus_7.Name = "LbForFocus_7"
        Me.LbForFocus_7.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus_7.TabIndex = 37
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_PROJECT_DOG)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_SIGNED_DOG)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(830, 74)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация для выявления нарушений (4498-У)"
        '
        'tbD_PRED_PROJECT_DOG
        '
        Me.tbD_PRED_PROJECT_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_PROJECT_DOG.Location = New System.Drawing.Point(736, 20)
        Me.tbD_PRED_PROJECT_DOG.MaxLength = 10
        Me.tbD_PRED_PROJECT_DOG.Name = "tbD_PRED_PROJECT_DOG"
        Me.tbD_PRED_PROJECT_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_PROJECT_DOG.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(6, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(724, 20)
        Me.Label57.TabIndex = 16
        Me.Label57.Text = "Дата представления проекта контракта для постановки на учёт"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_SIGNED_DOG
        '
        Me.tbD_PRED_SIGNED_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_SIGNED_DOG.Location = New System.Drawing.Point(736, 47)
        Me.tbD_PRED_SIGNED_DOG.MaxLength = 10
        Me.tbD_PRED_SIGNED_DOG.Name = "tbD_PRED_SIGNED_DOG"
        Me.tbD_PRED_SIGNED_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_SIGNED_DOG.TabIndex = 7
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(6, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(724, 20)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "Дата представления подписанного контракта при постановке на учёт по проекту контракта"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabSignatures
        '
        Me.tabSignatures.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabSignatures.Controls.Add(Me.GroupBox8)
        Me.tabSignatures.Controls.Add(Me.GroupBox7)
        Me.tabSignatures.Controls.Add(Me.GroupBox6)
        Me.tabSignatures.Controls.Add(Me.GroupBox5)
        Me.tabSignatures.Location = New System.Drawing.Point(4, 193)
        Me.tabSignatures.Name = "tabSignatures"
        Me.tabSignatures.Size = New System.Drawing.Size(840, 270)
        Me.tabSignatures.TabIndex = 9
        Me.tabSignatures.Text = "Подписи уполномоченных лиц и особые отметки банка"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox8.Controls.Add(Me.tbPRIM)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 270)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(823, 41)
        Me.GroupBox8.TabIndex = 25
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Особые отметки банка"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbPRIM.Location = New System.Drawing.Point(8, 16)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(809, 20)
        Me.tbPRIM.TabIndex = 22
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDatePodpisiR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 181)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(823, 87)
        Me.GroupBox7.TabIndex = 24
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbFIOUpolnomR2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomR2.DisplayMember = "FIO"
        Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR2.FormattingEnabled = True
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(104, 14)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(713, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        Me.cmbFIOUpolnomR2.ValueMember = "FIO"
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR2.Location = New System.Drawing.Point(104, 61)
        Me.tbDatePodpisiR2.MaxLength = 10
        Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
        Me.tbDatePodpisiR2.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR2.TabIndex = 9
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(104, 38)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(713, 20)
        Me.tbDOLUpolnomR2.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 61)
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
        Me.Label32.Location = New System.Drawing.Point(8, 38)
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
        Me.Label31.Location = New System.Drawing.Point(8, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 21)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.tbDatePodpisiR1)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 92)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(823, 87)
        Me.GroupBox6.TabIndex = 23
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(104, 39)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(713, 20)
        Me.tbDOLUpolnomR1.TabIndex = 5
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbFIOUpolnomR1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomR1.DisplayMember = "FIO"
        Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR1.FormattingEnabled = True
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(104, 15)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(713, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        Me.cmbFIOUpolnomR1.ValueMember = "FIO"
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(104, 62)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR1.TabIndex = 6
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 62)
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
        Me.Label30.Location = New System.Drawing.Point(8, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 21)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Должность"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.tbDatePodpisiB)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(823, 87)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(104, 40)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(713, 20)
        Me.tbDOLUpolnomB.TabIndex = 2
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cmbFIOUpolnomB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomB.DisplayMember = "FIO"
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.FormattingEnabled = True
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(104, 16)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(713, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        Me.cmbFIOUpolnomB.ValueMember = "FIO"
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(104, 63)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiB.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 63)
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
        Me.Label27.Location = New System.Drawing.Point(8, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 21)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDailyTransfer
        '
        Me.tabDailyTransfer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDailyTransfer.Controls.Add(Me.gbES)
        Me.tabDailyTransfer.Controls.Add(Me.btn4512Rec)
        Me.tabDailyTransfer.Controls.Add(Me.btn4512Clear)
        Me.tabDailyTransfer.Controls.Add(Me.tbPRIM_REC_SEND)
        Me.tabDailyTransfer.Controls.Add(Me.Label63)
        Me.tabDailyTransfer.Controls.Add(Me.tbD_REC_SEND)
        Me.tabDailyTransfer.Controls.Add(Me.Label45)
        Me.tabDailyTransfer.Location = New System.Drawing.Point(4, 193)
        Me.tabDailyTransfer.Name = "tabDailyTransfer"
        Me.tabDailyTransfer.Size = New System.Drawing.Size(840, 270)
        Me.tabDailyTransfer.TabIndex = 12
        Me.tabDailyTransfer.Text = "Электронные сообщения"
        '
        'gbES
        '
        Me.gbES.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.gbES.Controls.Add(Me.gridES)
        Me.gbES.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        Me.gbES.Location = New System.Drawing.Point(2, 83)
        Me.gbES.Name = "gbES"
        Me.gbES.Size = New System.Drawing.Size(833, 182)
        Me.gbES.TabIndex = 38
        Me.gbES.TabStop = False
        Me.gbES.Text = "Список электронных сообщений, отправленных в ЦБ России"
        '
        'gridES
        '
        Me.gridES.AllowUserToAddRows = False
        Me.gridES.AllowUserToDeleteRows = False
        Me.gridES.AllowUserToOrderColumns = True
        Me.gridES.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.LightGray
        Me.gridES.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.gridES.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.gridES.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridES.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DATE_F, Me.ARJFILENAME, Me.PR_KVITOK_NAME, Me.STATUS_CHECK_DESCR, Me.ND, Me.FILE_ID, Me.NPP_ID})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(0, 102, 204)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridES.DefaultCellStyle = DataGridViewCellStyle16
        Me.gridES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridES.Legend = Nothing
        Me.gridES.Location = New System.Drawing.Point(3, 16)
        Me.gridES.Name = "gridES"
        Me.gridES.ReadOnly = True
        Me.gridES.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.gridES.RowHeadersWidth = 45
        Me.gridES.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridES.RowsDefaultCellStyle = DataGridViewCellStyle18
        Me.gridES.RowsNumbering = True
        Me.gridES.RowTemplate.Height = 19
        Me.gridES.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridES.Size = New System.Drawing.Size(827, 163)
        Me.gridES.TabIndex = 3
        '
        'DATE_F
        '
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = ChrW(0)
        Me.DATE_F.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle19
        Me.DATE_F.HeaderText = "Дата формирования архивного файла"
        Me.DATE_F.Name = "DATE_F"
        Me.DATE_F.ReadOnly = True
        Me.DATE_F.Width = 150
        '
        'ARJFILENAME
        '
        Me.ARJFILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.ContentSpaceChar = ChrW(0)
        Me.ARJFILENAME.DataPropertyName = "ARJFILENAME"
    End Sub
End Class
