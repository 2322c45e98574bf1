Partial Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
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
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle54 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle55 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle56 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle57 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle58 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle59 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle60 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle61 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle62 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle63 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle64 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle65 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle66 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle67 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle68 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle69 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle70 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle71 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle72 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle79 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'D349
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D349.DefaultCellStyle = DataGridViewCellStyle28
        Me.D349.HeaderText = "Признак поставки"
        Me.D349.Name = "D349"
        Me.D349.ReadOnly = True
        Me.D349.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D349.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D349.Width = 81
        '
        'D350
        '
        Me.D350.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D350.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D350.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D350.DataPropertyName = "D350"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D350.DefaultCellStyle = DataGridViewCellStyle29
        Me.D350.HeaderText = "Ожидаемый срок репатриации иностранной валюты и (или) валюты РФ"
        Me.D350.Name = "D350"
        Me.D350.ReadOnly = True
        Me.D350.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D350.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D350.Width = 200
        '
        'D351
        '
        Me.D351.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D351.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D351.DataPropertyName = "D351"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D351.DefaultCellStyle = DataGridViewCellStyle30
        Me.D351.HeaderText = "Признак изменения записи"
        Me.D351.MinimumWidth = 25
        Me.D351.Name = "D351"
        Me.D351.ReadOnly = True
        Me.D351.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D351.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D351.Width = 90
        '
        'D352
        '
        Me.D352.DataPropertyName = "D352"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D352.DefaultCellStyle = DataGridViewCellStyle31
        Me.D352.HeaderText = "Дополнительная информация по ДТ"
        Me.D352.MinimumWidth = 25
        Me.D352.Name = "D352"
        Me.D352.ReadOnly = True
        Me.D352.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D352.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D352.Width = 250
        '
        'D397
        '
        Me.D397.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D397.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D397.DataPropertyName = "D397"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D397.DefaultCellStyle = DataGridViewCellStyle32
        Me.D397.HeaderText = "Примечание"
        Me.D397.MinimumWidth = 25
        Me.D397.Name = "D397"
        Me.D397.ReadOnly = True
        Me.D397.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D397.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D397.Width = 200
        '
        'SPR_CONFIRM2_PR_265FZ
        '
        Me.SPR_CONFIRM2_PR_265FZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_PR_265FZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM2_PR_265FZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM2_PR_265FZ.DataPropertyName = "PR_265FZ"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM2_PR_265FZ.DefaultCellStyle = DataGridViewCellStyle33
        Me.SPR_CONFIRM2_PR_265FZ.HeaderText = "Признак группы кодов ТН ВЭД"
        Me.SPR_CONFIRM2_PR_265FZ.Name = "SPR_CONFIRM2_PR_265FZ"
        Me.SPR_CONFIRM2_PR_265FZ.ReadOnly = True
        Me.SPR_CONFIRM2_PR_265FZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPR_CONFIRM2_PR_265FZ.Width = 106
        '
        'SPR_CONFIRM2_SUM1_265FZ
        '
        Me.SPR_CONFIRM2_SUM1_265FZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_SUM1_265FZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM1_265FZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM2_SUM1_265FZ.DataPropertyName = "SUM1_265FZ"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM1_265FZ.DefaultCellStyle = DataGridViewCellStyle34
        Me.SPR_CONFIRM2_SUM1_265FZ.HeaderText = "Стоимость товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.SPR_CONFIRM2_SUM1_265FZ.Name = "SPR_CONFIRM2_SUM1_265FZ"
        Me.SPR_CONFIRM2_SUM1_265FZ.ReadOnly = True
        Me.SPR_CONFIRM2_SUM1_265FZ.Width = 113
        '
        'SPR_CONFIRM2_SUM1_N_265FZ
        '
        Me.SPR_CONFIRM2_SUM1_N_265FZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_SUM1_N_265FZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM1_N_265FZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM2_SUM1_N_265FZ.DataPropertyName = "SUM1_N_265FZ"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM1_N_265FZ.DefaultCellStyle = DataGridViewCellStyle35
        Me.SPR_CONFIRM2_SUM1_N_265FZ.HeaderText = "Стоимость невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ)"
        Me.SPR_CONFIRM2_SUM1_N_265FZ.Name = "SPR_CONFIRM2_SUM1_N_265FZ"
        Me.SPR_CONFIRM2_SUM1_N_265FZ.ReadOnly = True
        Me.SPR_CONFIRM2_SUM1_N_265FZ.Width = 176
        '
        'SPR_CONFIRM2_SUM2_265FZ
        '
        Me.SPR_CONFIRM2_SUM2_265FZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_SUM2_265FZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM2_265FZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM2_SUM2_265FZ.DataPropertyName = "SUM2_265FZ"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM2_265FZ.DefaultCellStyle = DataGridViewCellStyle36
        Me.SPR_CONFIRM2_SUM2_265FZ.HeaderText = "Стоимость товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.SPR_CONFIRM2_SUM2_265FZ.Name = "SPR_CONFIRM2_SUM2_265FZ"
        Me.SPR_CONFIRM2_SUM2_265FZ.ReadOnly = True
        Me.SPR_CONFIRM2_SUM2_265FZ.Width = 113
        '
        'SPR_CONFIRM2_SUM2_N_265FZ
        '
        Me.SPR_CONFIRM2_SUM2_N_265FZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_SUM2_N_265FZ.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM2_N_265FZ.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM2_SUM2_N_265FZ.DataPropertyName = "SUM2_N_265FZ"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM2_SUM2_N_265FZ.DefaultCellStyle = DataGridViewCellStyle37
        Me.SPR_CONFIRM2_SUM2_N_265FZ.HeaderText = "Стоимость невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ)"
        Me.SPR_CONFIRM2_SUM2_N_265FZ.Name = "SPR_CONFIRM2_SUM2_N_265FZ"
        Me.SPR_CONFIRM2_SUM2_N_265FZ.ReadOnly = True
        Me.SPR_CONFIRM2_SUM2_N_265FZ.Width = 176
        '
        'SPR_CONFIRM2_REGN0
        '
        Me.SPR_CONFIRM2_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM2_REGN0.DefaultCellStyle = DataGridViewCellStyle38
        Me.SPR_CONFIRM2_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.SPR_CONFIRM2_REGN0.Name = "SPR_CONFIRM2_REGN0"
        Me.SPR_CONFIRM2_REGN0.ReadOnly = True
        Me.SPR_CONFIRM2_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SPR_CONFIRM2_REGN0.Width = 92
        '
        'SPR_CONFIRM2_DATE
        '
        Me.SPR_CONFIRM2_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM2_DATE.DefaultCellStyle = DataGridViewCellStyle39
        Me.SPR_CONFIRM2_DATE.HeaderText = "Дата последней корректировки"
        Me.SPR_CONFIRM2_DATE.Name = "SPR_CONFIRM2_DATE"
        Me.SPR_CONFIRM2_DATE.ReadOnly = True
        Me.SPR_CONFIRM2_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_SPR_CONFIRM2_ID
        '
        Me.XML_VBK_SPR_CONFIRM2_ID.AllowUserToSee = False
        Me.XML_VBK_SPR_CONFIRM2_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM2_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_SPR_CONFIRM2_ID.DataPropertyName = "XML_VBK_SPR_CONFIRM_ID"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM2_ID.DefaultCellStyle = DataGridViewCellStyle40
        Me.XML_VBK_SPR_CONFIRM2_ID.HeaderText = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM2_ID.IsPrimaryKey = True
        Me.XML_VBK_SPR_CONFIRM2_ID.Name = "XML_VBK_SPR_CONFIRM2_ID"
        Me.XML_VBK_SPR_CONFIRM2_ID.ReadOnly = True
        Me.XML_VBK_SPR_CONFIRM2_ID.Visible = False
        Me.XML_VBK_SPR_CONFIRM2_ID.Width = 203
        '
        'tabR_IV_I
        '
        Me.tabR_IV_I.Controls.Add(Me.gvVIOLATIONS_IV_I)
        Me.tabR_IV_I.Location = New System.Drawing.Point(4, 112)
        Me.tabR_IV_I.Name = "tabR_IV_I"
        Me.tabR_IV_I.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_IV_I.Size = New System.Drawing.Size(743, 286)
        Me.tabR_IV_I.TabIndex = 9
        Me.tabR_IV_I.Text = "Подраздел IV.I"
        Me.tabR_IV_I.UseVisualStyleBackColor = True
        '
        'gvVIOLATIONS_IV_I
        '
        Me.gvVIOLATIONS_IV_I.AllowUserToAddRows = False
        Me.gvVIOLATIONS_IV_I.AllowUserToDeleteRows = False
        Me.gvVIOLATIONS_IV_I.AllowUserToOrderColumns = True
        Me.gvVIOLATIONS_IV_I.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.LightGray
        Me.gvVIOLATIONS_IV_I.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.gvVIOLATIONS_IV_I.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle42.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_I.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.gvVIOLATIONS_IV_I.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvVIOLATIONS_IV_I.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D402, Me.D403, Me.D404, Me.D405, Me.D406, Me.D407, Me.D408, Me.D499, Me.R_IV_I_REGN0, Me.R_IV_I_DATE, Me.XML_VBK_PS_IV_I_VBK_ID})
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle43.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvVIOLATIONS_IV_I.DefaultCellStyle = DataGridViewCellStyle43
        Me.gvVIOLATIONS_IV_I.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvVIOLATIONS_IV_I.Legend = Nothing
        Me.gvVIOLATIONS_IV_I.Location = New System.Drawing.Point(3, 3)
        Me.gvVIOLATIONS_IV_I.Name = "gvVIOLATIONS_IV_I"
        Me.gvVIOLATIONS_IV_I.ReadOnly = True
        Me.gvVIOLATIONS_IV_I.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_I.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.gvVIOLATIONS_IV_I.RowHeadersWidth = 45
        Me.gvVIOLATIONS_IV_I.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvVIOLATIONS_IV_I.RowsDefaultCellStyle = DataGridViewCellStyle45
        Me.gvVIOLATIONS_IV_I.RowsNumbering = True
        Me.gvVIOLATIONS_IV_I.RowTemplate.Height = 19
        Me.gvVIOLATIONS_IV_I.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvVIOLATIONS_IV_I.Size = New System.Drawing.Size(737, 280)
        Me.gvVIOLATIONS_IV_I.TabIndex = 1
        '
        'D402
        '
        Me.D402.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D402.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D402.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D402.DataPropertyName = "D402"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D402.DefaultCellStyle = DataGridViewCellStyle46
        Me.D402.HeaderText = "Дата"
        Me.D402.Name = "D402"
        Me.D402.ReadOnly = True
        Me.D402.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D402.Width = 74
        '
        'D403
        '
        Me.D403.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D403.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D403.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D403.DataPropertyName = "D403"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D403.DefaultCellStyle = DataGridViewCellStyle47
        Me.D403.HeaderText = "Код валюты контракта"
        Me.D403.Name = "D403"
        Me.D403.ReadOnly = True
        Me.D403.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D403.Width = 75
        '
        'D404
        '
        Me.D404.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D404.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D404.DataPropertyName = "D404"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D404.DefaultCellStyle = DataGridViewCellStyle48
        Me.D404.HeaderText = "Ожидаемая сумма поступлений"
        Me.D404.Name = "D404"
        Me.D404.ReadOnly = True
        Me.D404.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D404.Width = 92
        '
        'D405
        '
        Me.D405.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D405.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D405.DataPropertyName = "D405"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D405.DefaultCellStyle = DataGridViewCellStyle49
        Me.D405.HeaderText = "Зачислено в счет ожидаемой суммы поступлений"
        Me.D405.Name = "D405"
        Me.D405.ReadOnly = True
        Me.D405.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D405.Width = 141
        '
        'D406
        '
        Me.D406.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D406.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D406.DataPropertyName = "D406"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D406.DefaultCellStyle = DataGridViewCellStyle50
        Me.D406.HeaderText = "Сумма обязательтв по контракту, исполненных иным способом"
        Me.D406.Name = "D406"
        Me.D406.ReadOnly = True
        Me.D406.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D406.Width = 177
        '
        'D407
        '
        Me.D407.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D407.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D407.DataPropertyName = "D407"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D407.DefaultCellStyle = DataGridViewCellStyle51
        Me.D407.HeaderText = "Сумма недопоступления"
        Me.D407.Name = "D407"
        Me.D407.ReadOnly = True
        Me.D407.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D407.Width = 123
        '
        'D408
        '
        Me.D408.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D408.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D408.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D408.DataPropertyName = "D408"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D408.DefaultCellStyle = DataGridViewCellStyle52
        Me.D408.HeaderText = "Дата передачи информации в уполномоченный орган валютного контроля"
        Me.D408.Name = "D408"
        Me.D408.ReadOnly = True
        Me.D408.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D408.Width = 200
        '
        'D499
        '
        Me.D499.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D499.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D499.DataPropertyName = "D499"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D499.DefaultCellStyle = DataGridViewCellStyle53
        Me.D499.HeaderText = "Примечание"
        Me.D499.Name = "D499"
        Me.D499.ReadOnly = True
        Me.D499.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'R_IV_I_REGN0
        '
        Me.R_IV_I_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_I_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_I_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_REGN0.DefaultCellStyle = DataGridViewCellStyle54
        Me.R_IV_I_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.R_IV_I_REGN0.Name = "R_IV_I_REGN0"
        Me.R_IV_I_REGN0.ReadOnly = True
        Me.R_IV_I_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R_IV_I_REGN0.Width = 92
        '
        'R_IV_I_DATE
        '
        Me.R_IV_I_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_I_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_I_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_DATE.DefaultCellStyle = DataGridViewCellStyle55
        Me.R_IV_I_DATE.HeaderText = "Дата последней корректировки"
        Me.R_IV_I_DATE.Name = "R_IV_I_DATE"
        Me.R_IV_I_DATE.ReadOnly = True
        Me.R_IV_I_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.R_IV_I_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_PS_IV_I_VBK_ID
        '
        Me.XML_VBK_PS_IV_I_VBK_ID.AllowUserToSee = False
        Me.XML_VBK_PS_IV_I_VBK_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_IV_I_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_I_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_IV_I_VBK_ID.DataPropertyName = "XML_VBK_PS_IV_I_VBK_ID"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_I_VBK_ID.DefaultCellStyle = DataGridViewCellStyle56
        Me.XML_VBK_PS_IV_I_VBK_ID.HeaderText = "XML_VBK_PS_IV_I_VBK_ID"
        Me.XML_VBK_PS_IV_I_VBK_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_IV_I_VBK_ID.Name = "XML_VBK_PS_IV_I_VBK_ID"
        Me.XML_VBK_PS_IV_I_VBK_ID.ReadOnly = True
        Me.XML_VBK_PS_IV_I_VBK_ID.Visible = False
        Me.XML_VBK_PS_IV_I_VBK_ID.Width = 50
        '
        'tabR_IV_II
        '
        Me.tabR_IV_II.Controls.Add(Me.gvVIOLATIONS_IV_II)
        Me.tabR_IV_II.Location = New System.Drawing.Point(4, 112)
        Me.tabR_IV_II.Name = "tabR_IV_II"
        Me.tabR_IV_II.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_IV_II.Size = New System.Drawing.Size(743, 286)
        Me.tabR_IV_II.TabIndex = 10
        Me.tabR_IV_II.Text = "Подраздел IV.II"
        Me.tabR_IV_II.UseVisualStyleBackColor = True
        '
        'gvVIOLATIONS_IV_II
        '
        Me.gvVIOLATIONS_IV_II.AllowUserToAddRows = False
        Me.gvVIOLATIONS_IV_II.AllowUserToDeleteRows = False
        Me.gvVIOLATIONS_IV_II.AllowUserToOrderColumns = True
        Me.gvVIOLATIONS_IV_II.AllowUserToResizeRows = False
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.LightGray
        Me.gvVIOLATIONS_IV_II.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        Me.gvVIOLATIONS_IV_II.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_II.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.gvVIOLATIONS_IV_II.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvVIOLATIONS_IV_II.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D422, Me.D423, Me.D424, Me.D425, Me.D426, Me.D427, Me.D428, Me.D429, Me.R_IV_II_REGN0, Me.R_IV_II_DATE, Me.XML_VBK_PS_IV_II_VBK_ID})
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvVIOLATIONS_IV_II.DefaultCellStyle = DataGridViewCellStyle59
        Me.gvVIOLATIONS_IV_II.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvVIOLATIONS_IV_II.Legend = Nothing
        Me.gvVIOLATIONS_IV_II.Location = New System.Drawing.Point(3, 3)
        Me.gvVIOLATIONS_IV_II.Name = "gvVIOLATIONS_IV_II"
        Me.gvVIOLATIONS_IV_II.ReadOnly = True
        Me.gvVIOLATIONS_IV_II.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_II.RowHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.gvVIOLATIONS_IV_II.RowHeadersWidth = 45
        Me.gvVIOLATIONS_IV_II.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvVIOLATIONS_IV_II.RowsDefaultCellStyle = DataGridViewCellStyle61
        Me.gvVIOLATIONS_IV_II.RowsNumbering = True
        Me.gvVIOLATIONS_IV_II.RowTemplate.Height = 19
        Me.gvVIOLATIONS_IV_II.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvVIOLATIONS_IV_II.Size = New System.Drawing.Size(737, 280)
        Me.gvVIOLATIONS_IV_II.TabIndex = 2
        '
        'D422
        '
        Me.D422.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D422.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D422.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D422.DataPropertyName = "D422"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D422.DefaultCellStyle = DataGridViewCellStyle62
        Me.D422.HeaderText = "Дата"
        Me.D422.Name = "D422"
        Me.D422.ReadOnly = True
        Me.D422.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D422.Width = 74
        '
        'D423
        '
        Me.D423.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D423.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D423.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D423.DataPropertyName = "D423"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D423.DefaultCellStyle = DataGridViewCellStyle63
        Me.D423.HeaderText = "Код валюты контракта"
        Me.D423.Name = "D423"
        Me.D423.ReadOnly = True
        Me.D423.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D423.Width = 75
        '
        'D424
        '
        Me.D424.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D424.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D424.DataPropertyName = "D424"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D424.DefaultCellStyle = DataGridViewCellStyle64
        Me.D424.HeaderText = "Ожидаемая сумма погашения авансового платежа"
        Me.D424.Name = "D424"
        Me.D424.ReadOnly = True
        Me.D424.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D424.Width = 153
        '
        'D425
        '
        Me.D425.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D425.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D425.DataPropertyName = "D425"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D425.DefaultCellStyle = DataGridViewCellStyle65
        Me.D425.HeaderText = "Получено в счет погашения авансового платежа"
        Me.D425.Name = "D425"
        Me.D425.ReadOnly = True
        Me.D425.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D425.Width = 154
        '
        'D426
        '
        Me.D426.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D426.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D426.DataPropertyName = "D426"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D426.DefaultCellStyle = DataGridViewCellStyle66
        Me.D426.HeaderText = "Возврат излишне полученных сумм"
        Me.D426.Name = "D426"
        Me.D426.ReadOnly = True
        Me.D426.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D426.Width = 135
        '
        'D427
        '
        Me.D427.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D427.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D427.DataPropertyName = "D427"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D427.DefaultCellStyle = DataGridViewCellStyle67
        Me.D427.HeaderText = "Сумма обязательтв по контракту, исполненных иным способом"
        Me.D427.Name = "D427"
        Me.D427.ReadOnly = True
        Me.D427.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D427.Width = 176
        '
        'D428
        '
        Me.D428.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D428.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D428.DataPropertyName = "D428"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D428.DefaultCellStyle = DataGridViewCellStyle68
        Me.D428.HeaderText = "Сумма недопоступления"
        Me.D428.Name = "D428"
        Me.D428.ReadOnly = True
        Me.D428.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D428.Width = 121
        '
        'D429
        '
        Me.D429.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D429.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D429.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D429.DataPropertyName = "D429"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D429.DefaultCellStyle = DataGridViewCellStyle69
        Me.D429.HeaderText = "Дата передачи информации в уполномоченный орган валютного контроля"
        Me.D429.Name = "D429"
        Me.D429.ReadOnly = True
        Me.D429.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D429.Width = 197
        '
        'R_IV_II_REGN0
        '
        Me.R_IV_II_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_II_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_II_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_REGN0.DefaultCellStyle = DataGridViewCellStyle70
        Me.R_IV_II_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.R_IV_II_REGN0.Name = "R_IV_II_REGN0"
        Me.R_IV_II_REGN0.ReadOnly = True
        Me.R_IV_II_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R_IV_II_REGN0.Width = 92
        '
        'R_IV_II_DATE
        '
        Me.R_IV_II_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_II_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_II_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_DATE.DefaultCellStyle = DataGridViewCellStyle71
        Me.R_IV_II_DATE.HeaderText = "Дата последней корректировки"
        Me.R_IV_II_DATE.Name = "R_IV_II_DATE"
        Me.R_IV_II_DATE.ReadOnly = True
        Me.R_IV_II_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.R_IV_II_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_PS_IV_II_VBK_ID
        '
        Me.XML_VBK_PS_IV_II_VBK_ID.AllowUserToSee = False
        Me.XML_VBK_PS_IV_II_VBK_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_IV_II_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_II_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_IV_II_VBK_ID.DataPropertyName = "XML_VBK_PS_IV_II_VBK_ID"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_II_VBK_ID.DefaultCellStyle = DataGridViewCellStyle72
        Me.XML_VBK_PS_IV_II_VBK_ID.FillWeight = 50.0!
        Me.XML_VBK_PS_IV_II_VBK_ID.HeaderText = "XML_VBK_PS_IV_II_VBK_ID"
        Me.XML_VBK_PS_IV_II_VBK_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_IV_II_VBK_ID.Name = "XML_VBK_PS_IV_II_VBK_ID"
        Me.XML_VBK_PS_IV_II_VBK_ID.ReadOnly = True
        Me.XML_VBK_PS_IV_II_VBK_ID.Visible = False
        Me.XML_VBK_PS_IV_II_VBK_ID.Width = 50
        '
        'tabR_V
        '
        Me.tabR_V.Controls.Add(Me.gvSALDO)
        Me.tabR_V.Location = New System.Drawing.Point(4, 112)
        Me.tabR_V.Name = "tabR_V"
        Me.tabR_V.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_V.Size = New System.Drawing.Size(743, 286)
        Me.tabR_V.TabIndex = 11
        Me.tabR_V.Text = "Итоговые данные расчетов по контракту"
        Me.tabR_V.UseVisualStyleBackColor = True
        '
        'gvSALDO
        '
        Me.gvSALDO.AllowUserToAddRows = False
        Me.gvSALDO.AllowUserToDeleteRows = False
        Me.gvSALDO.AllowUserToOrderColumns = True
        Me.gvSALDO.AllowUserToResizeRows = False
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.LightGray
        Me.gvSALDO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle73
        Me.gvSALDO.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle74.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle74.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle74.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle74.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle74.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle74.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSALDO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle74
        Me.gvSALDO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSALDO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D501, Me.D502, Me.D503, Me.D504, Me.D505, Me.D506, Me.D507, Me.D508, Me.D509, Me.RV_REGN0, Me.RV_DATE, Me.XML_VBK_RV_ID})
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvSALDO.DefaultCellStyle = DataGridViewCellStyle75
        Me.gvSALDO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvSALDO.Legend = Nothing
        Me.gvSALDO.Location = New System.Drawing.Point(3, 3)
        Me.gvSALDO.Name = "gvSALDO"
        Me.gvSALDO.ReadOnly = True
        Me.gvSALDO.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSALDO.RowHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.gvSALDO.RowHeadersWidth = 45
        Me.gvSALDO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvSALDO.RowsDefaultCellStyle = DataGridViewCellStyle77
        Me.gvSALDO.RowsNumbering = True
        Me.gvSALDO.RowTemplate.Height = 19
        Me.gvSALDO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvSALDO.Size = New System.Drawing.Size(737, 280)
        Me.gvSALDO.TabIndex = 3
        '
        'D501
        '
        Me.D501.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D501.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D501.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D501.DataPropertyName = "D501"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D501.DefaultCellStyle = DataGridViewCellStyle78
        Me.D501.HeaderText = "Дата расчета"
        Me.D501.Name = "D501"
        Me.D501.ReadOnly = True
        Me.D501.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D501.Width = 73
        '
        'D502
        '
        Me.D502.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D502.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D502.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D502.DataPropertyName = "D502"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D502.DefaultCellStyle = DataGridViewCellStyle79
        Me.D502.HeaderText = "Код валюты контракта"
        Me.D502.Name = "D502"
        Me.D502.ReadOnly = True
        Me.D502.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D502.Width = 70
        '
        'D503
        '
        Me.D503.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D503.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D503.DataPropertyName = "D503"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D503.DefaultCellStyle = DataGridViewCellStyle80
        Me.D503.HeaderText = "Сумма денежных средств, поступивших в пользу резидента"
        Me.D503.Name = "D503"
        Me.D503.ReadOnly = True
        Me.D503.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D503.Width = 137
        '
        'D504
        '
        Me.D504.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D504.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D504.DataPropertyName = "D504"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D504.DefaultCellStyle = DataGridViewCellStyle81
        Me.D504.HeaderText = "Сумма денежных средств, переведенных в пользу нерезидента"
        Me.D504.Name = "D504"
        Me.D504.ReadOnly = True
        Me.D504.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D504.Width = 151
        '
        'D505
        '
        Me.D505.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D505.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D505.DataPropertyName = "D505"
    End Sub

End Class
