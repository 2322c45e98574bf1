Partial Class FrmXmlDoc_PsContract
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle113 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle114 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle115 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle116 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle117 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle118 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle119 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle120 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle121 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle122 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle123 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle124 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle125 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle126 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle127 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle128 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle129 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle130 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle131 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle132 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle133 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle134 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle135 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle136 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle137 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle138 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle139 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle140 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle141 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle142 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle143 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gvVIOLATIONS_IV_II.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D422, Me.D423, Me.D424, Me.D425, Me.D426, Me.D427, Me.D428, Me.D429, Me.R_IV_II_REGN0, Me.R_IV_II_DATE, Me.XML_VBK_PS_IV_II_VBK_ID})
        DataGridViewCellStyle113.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle113.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle113.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle113.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle113.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle113.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle113.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvVIOLATIONS_IV_II.DefaultCellStyle = DataGridViewCellStyle113
        Me.gvVIOLATIONS_IV_II.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvVIOLATIONS_IV_II.Legend = Nothing
        Me.gvVIOLATIONS_IV_II.Location = New System.Drawing.Point(3, 3)
        Me.gvVIOLATIONS_IV_II.Name = "gvVIOLATIONS_IV_II"
        Me.gvVIOLATIONS_IV_II.ReadOnly = True
        Me.gvVIOLATIONS_IV_II.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle114.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle114.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle114.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle114.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle114.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle114.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle114.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_II.RowHeadersDefaultCellStyle = DataGridViewCellStyle114
        Me.gvVIOLATIONS_IV_II.RowHeadersWidth = 45
        Me.gvVIOLATIONS_IV_II.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle115.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvVIOLATIONS_IV_II.RowsDefaultCellStyle = DataGridViewCellStyle115
        Me.gvVIOLATIONS_IV_II.RowsNumbering = True
        Me.gvVIOLATIONS_IV_II.RowTemplate.Height = 19
        Me.gvVIOLATIONS_IV_II.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvVIOLATIONS_IV_II.Size = New System.Drawing.Size(737, 298)
        Me.gvVIOLATIONS_IV_II.TabIndex = 2
        Me.D422.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D422.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D422.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D422.DataPropertyName = "D422"
        DataGridViewCellStyle116.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D422.DefaultCellStyle = DataGridViewCellStyle116
        Me.D422.HeaderText = "Дата"
        Me.D422.Name = "D422"
        Me.D422.ReadOnly = True
        Me.D422.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D422.Width = 74
        Me.D423.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D423.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D423.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D423.DataPropertyName = "D423"
        DataGridViewCellStyle117.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D423.DefaultCellStyle = DataGridViewCellStyle117
        Me.D423.HeaderText = "Код валюты контракта"
        Me.D423.Name = "D423"
        Me.D423.ReadOnly = True
        Me.D423.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D423.Width = 75
        Me.D424.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D424.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D424.DataPropertyName = "D424"
        DataGridViewCellStyle118.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D424.DefaultCellStyle = DataGridViewCellStyle118
        Me.D424.HeaderText = "Ожидаемая сумма погашения авансового платежа"
        Me.D424.Name = "D424"
        Me.D424.ReadOnly = True
        Me.D424.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D424.Width = 153
        Me.D425.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D425.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D425.DataPropertyName = "D425"
        DataGridViewCellStyle119.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D425.DefaultCellStyle = DataGridViewCellStyle119
        Me.D425.HeaderText = "Получено в счет погашения авансового платежа"
        Me.D425.Name = "D425"
        Me.D425.ReadOnly = True
        Me.D425.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D425.Width = 154
        Me.D426.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D426.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D426.DataPropertyName = "D426"
        DataGridViewCellStyle120.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D426.DefaultCellStyle = DataGridViewCellStyle120
        Me.D426.HeaderText = "Возврат излишне полученных сумм"
        Me.D426.Name = "D426"
        Me.D426.ReadOnly = True
        Me.D426.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D426.Width = 135
        Me.D427.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D427.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D427.DataPropertyName = "D427"
        DataGridViewCellStyle121.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D427.DefaultCellStyle = DataGridViewCellStyle121
        Me.D427.HeaderText = "Сумма обязательтв по контракту, исполненных иным способом"
        Me.D427.Name = "D427"
        Me.D427.ReadOnly = True
        Me.D427.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D427.Width = 176
        Me.D428.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D428.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D428.DataPropertyName = "D428"
        DataGridViewCellStyle122.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D428.DefaultCellStyle = DataGridViewCellStyle122
        Me.D428.HeaderText = "Сумма недопоступления"
        Me.D428.Name = "D428"
        Me.D428.ReadOnly = True
        Me.D428.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D428.Width = 121
        Me.D429.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D429.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D429.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D429.DataPropertyName = "D429"
        DataGridViewCellStyle123.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D429.DefaultCellStyle = DataGridViewCellStyle123
        Me.D429.HeaderText = "Дата передачи информации в уполномоченный орган валютного контроля"
        Me.D429.Name = "D429"
        Me.D429.ReadOnly = True
        Me.D429.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D429.Width = 197
        Me.R_IV_II_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_II_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_II_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle124.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_REGN0.DefaultCellStyle = DataGridViewCellStyle124
        Me.R_IV_II_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.R_IV_II_REGN0.Name = "R_IV_II_REGN0"
        Me.R_IV_II_REGN0.ReadOnly = True
        Me.R_IV_II_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R_IV_II_REGN0.Width = 92
        Me.R_IV_II_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_II_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_II_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle125.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_II_DATE.DefaultCellStyle = DataGridViewCellStyle125
        Me.R_IV_II_DATE.HeaderText = "Дата последней корректировки"
        Me.R_IV_II_DATE.Name = "R_IV_II_DATE"
        Me.R_IV_II_DATE.ReadOnly = True
        Me.R_IV_II_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.R_IV_II_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XML_VBK_PS_IV_II_VBK_ID.AllowUserToSee = False
        Me.XML_VBK_PS_IV_II_VBK_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_IV_II_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_II_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_IV_II_VBK_ID.DataPropertyName = "XML_VBK_PS_IV_II_VBK_ID"
        DataGridViewCellStyle126.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_II_VBK_ID.DefaultCellStyle = DataGridViewCellStyle126
        Me.XML_VBK_PS_IV_II_VBK_ID.FillWeight = 50!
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
        Me.tabR_V.Location = New System.Drawing.Point(4, 94)
        Me.tabR_V.Name = "tabR_V"
        Me.tabR_V.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_V.Size = New System.Drawing.Size(743, 304)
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
        DataGridViewCellStyle127.BackColor = System.Drawing.Color.LightGray
        Me.gvSALDO.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle127
        Me.gvSALDO.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle128.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle128.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle128.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle128.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle128.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle128.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle128.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSALDO.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle128
        Me.gvSALDO.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvSALDO.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D501, Me.D502, Me.D503, Me.D504, Me.D505, Me.D506, Me.D507, Me.D508, Me.D509, Me.RV_REGN0, Me.RV_DATE, Me.XML_VBK_RV_ID})
        DataGridViewCellStyle129.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle129.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle129.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle129.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle129.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle129.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle129.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvSALDO.DefaultCellStyle = DataGridViewCellStyle129
        Me.gvSALDO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvSALDO.Legend = Nothing
        Me.gvSALDO.Location = New System.Drawing.Point(3, 3)
        Me.gvSALDO.Name = "gvSALDO"
        Me.gvSALDO.ReadOnly = True
        Me.gvSALDO.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle130.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle130.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle130.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle130.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle130.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle130.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvSALDO.RowHeadersDefaultCellStyle = DataGridViewCellStyle130
        Me.gvSALDO.RowHeadersWidth = 45
        Me.gvSALDO.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle131.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvSALDO.RowsDefaultCellStyle = DataGridViewCellStyle131
        Me.gvSALDO.RowsNumbering = True
        Me.gvSALDO.RowTemplate.Height = 19
        Me.gvSALDO.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvSALDO.Size = New System.Drawing.Size(737, 298)
        Me.gvSALDO.TabIndex = 3
        Me.D501.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D501.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D501.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D501.DataPropertyName = "D501"
        DataGridViewCellStyle132.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D501.DefaultCellStyle = DataGridViewCellStyle132
        Me.D501.HeaderText = "Дата расчета"
        Me.D501.Name = "D501"
        Me.D501.ReadOnly = True
        Me.D501.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D501.Width = 73
        Me.D502.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D502.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D502.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D502.DataPropertyName = "D502"
        DataGridViewCellStyle133.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D502.DefaultCellStyle = DataGridViewCellStyle133
        Me.D502.HeaderText = "Код валюты контракта"
        Me.D502.Name = "D502"
        Me.D502.ReadOnly = True
        Me.D502.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D502.Width = 70
        Me.D503.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D503.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D503.DataPropertyName = "D503"
        DataGridViewCellStyle134.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D503.DefaultCellStyle = DataGridViewCellStyle134
        Me.D503.HeaderText = "Сумма денежных средств, поступивших в пользу резидента"
        Me.D503.Name = "D503"
        Me.D503.ReadOnly = True
        Me.D503.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D503.Width = 137
        Me.D504.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D504.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D504.DataPropertyName = "D504"
        DataGridViewCellStyle135.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D504.DefaultCellStyle = DataGridViewCellStyle135
        Me.D504.HeaderText = "Сумма денежных средств, переведенных в пользу нерезидента"
        Me.D504.Name = "D504"
        Me.D504.ReadOnly = True
        Me.D504.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D504.Width = 151
        Me.D505.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D505.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D505.DataPropertyName = "D505"
        DataGridViewCellStyle136.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D505.DefaultCellStyle = DataGridViewCellStyle136
        Me.D505.HeaderText = "Сумма по ПД, увеличивающим обязательства нерезидента"
        Me.D505.Name = "D505"
        Me.D505.ReadOnly = True
        Me.D505.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D505.Width = 118
        Me.D506.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D506.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D506.DataPropertyName = "D506"
        DataGridViewCellStyle137.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D506.DefaultCellStyle = DataGridViewCellStyle137
        Me.D506.HeaderText = "Сумма по ПД, увеличивающим обязательства резидента"
        Me.D506.Name = "D506"
        Me.D506.ReadOnly = True
        Me.D506.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D506.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D506.Width = 114
        Me.D507.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D507.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D507.DataPropertyName = "D507"
        DataGridViewCellStyle138.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D507.DefaultCellStyle = DataGridViewCellStyle138
        Me.D507.HeaderText = "Сумма по ПД, уменьшающим обязательства нерезидента перед резидентом"
        Me.D507.Name = "D507"
        Me.D507.ReadOnly = True
        Me.D507.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D507.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D507.Width = 200
        Me.D508.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D508.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D508.DataPropertyName = "D508"
        DataGridViewCellStyle139.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D508.DefaultCellStyle = DataGridViewCellStyle139
        Me.D508.HeaderText = "Сумма по ПД, уменьшающим обязательства резидента перед нерезидентом"
        Me.D508.Name = "D508"
        Me.D508.ReadOnly = True
        Me.D508.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D508.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D508.Width = 185
        Me.D509.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D509.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D509.DataPropertyName = "D509"
        DataGridViewCellStyle140.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D509.DefaultCellStyle = DataGridViewCellStyle140
        Me.D509.HeaderText = "Сальдо расчетов"
        Me.D509.Name = "D509"
        Me.D509.ReadOnly = True
        Me.D509.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D509.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D509.Width = 110
        Me.RV_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RV_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RV_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle141.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_REGN0.DefaultCellStyle = DataGridViewCellStyle141
        Me.RV_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.RV_REGN0.Name = "RV_REGN0"
        Me.RV_REGN0.ReadOnly = True
        Me.RV_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RV_REGN0.Width = 92
        Me.RV_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RV_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RV_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle142.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_DATE.DefaultCellStyle = DataGridViewCellStyle142
        Me.RV_DATE.HeaderText = "Дата последней корректировки"
        Me.RV_DATE.Name = "RV_DATE"
        Me.RV_DATE.ReadOnly = True
        Me.RV_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RV_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XML_VBK_RV_ID.AllowUserToSee = False
        Me.XML_VBK_RV_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_RV_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_RV_ID.DataPropertyName = "XML_VBK_RV_ID"
        DataGridViewCellStyle143.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_RV_ID.DefaultCellStyle = DataGridViewCellStyle143
        Me.XML_VBK_RV_ID.HeaderText = "XML_VBK_RV_ID"
        Me.XML_VBK_RV_ID.IsPrimaryKey = True
        Me.XML_VBK_RV_ID.Name = "XML_VBK_RV_ID"
        Me.XML_VBK_RV_ID.ReadOnly = True
        Me.XML_VBK_RV_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.XML_VBK_RV_ID.Visible = False
        Me.XML_VBK_RV_ID.Width = 132
        '
        'tabPS_7
        '
        Me.tabPS_7.Controls.Add(Me.tbKBDate2)
        Me.tabPS_7.Controls.Add(Me.tbKBDate1)
        Me.tabPS_7.Controls.Add(Me.cbKBPr2)
        Me.tabPS_7.Controls.Add(Me.txtPS7_KB2)
        Me.tabPS_7.Controls.Add(Me.cbKBPr1)
        Me.tabPS_7.Controls.Add(Me.txtPS7_KB1)
        Me.tabPS_7.Location = New System.Drawing.Point(4, 94)
        Me.tabPS_7.Name = "tabPS_7"
        Me.tabPS_7.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPS_7.Size = New System.Drawing.Size(743, 304)
        Me.tabPS_7.TabIndex = 12
        Me.tabPS_7.Text = "7. Справочная информация"
        Me.tabPS_7.UseVisualStyleBackColor = True
        '
        'tbKBDate2
        '
        Me.tbKBDate2.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbKBDate2.HidePromptOnLeave = True
        Me.tbKBDate2.Location = New System.Drawing.Point(476, 135)
        Me.tbKBDate2.Mask = "00\/00\/0000"
        Me.tbKBDate2.Name = "tbKBDate2"
        Me.tbKBDate2.ReadOnly = True
        Me.tbKBDate2.Size = New System.Drawing.Size(122, 20)
        Me.tbKBDate2.TabIndex = 31
        Me.tbKBDate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbKBDate1
        '
        Me.tbKBDate1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbKBDate1.HidePromptOnLeave = True
        Me.tbKBDate1.Location = New System.Drawing.Point(476, 62)
        Me.tbKBDate1.Mask = "00\/00\/0000"
        Me.tbKBDate1.Name = "tbKBDate1"
        Me.tbKBDate1.ReadOnly = True
        Me.tbKBDate1.Size = New System.Drawing.Size(122, 20)
        Me.tbKBDate1.TabIndex = 29
        Me.tbKBDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbKBPr2
        '
        Me.cbKBPr2.DisplayMember = "key"
        Me.cbKBPr2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBPr2.Enabled = False
        Me.cbKBPr2.FormattingEnabled = True
        Me.cbKBPr2.Location = New System.Drawing.Point(9, 134)
        Me.cbKBPr2.Name = "cbKBPr2"
        Me.cbKBPr2.Size = New System.Drawing.Size(428, 21)
        Me.cbKBPr2.TabIndex = 30
        Me.cbKBPr2.ValueMember = "value"
        '
        'txtPS7_KB2
        '
        Me.txtPS7_KB2.AutoSize = True
        Me.txtPS7_KB2.Location = New System.Drawing.Point(6, 107)
        Me.txtPS7_KB2.Name = "txtPS7_KB2"
        Me.txtPS7_KB2.Size = New System.Drawing.Size(619, 13)
        Me.txtPS7_KB2.TabIndex = 28
        Me.txtPS7_KB2.Text = "Способ и дата направления резиденту оформленного (переоформленного, принятого на " &
    "обслуживание, закрытого) ПС:"
        '
        'cbKBPr1
        '
        Me.cbKBPr1.DisplayMember = "key"
        Me.cbKBPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBPr1.Enabled = False
        Me.cbKBPr1.FormattingEnabled = True
        Me.cbKBPr1.Location = New System.Drawing.Point(9, 61)
        Me.cbKBPr1.Name = "cbKBPr1"
        Me.cbKBPr1.Size = New System.Drawing.Size(428, 21)
        Me.cbKBPr1.TabIndex = 27
        Me.cbKBPr1.ValueMember = "value"
        '
        'txtPS7_KB1
        '
        Me.txtPS7_KB1.AutoSize = True
        Me.txtPS7_KB1.Location = New System.Drawing.Point(6, 36)
        Me.txtPS7_KB1.Name = "txtPS7_KB1"
        Me.txtPS7_KB1.Size = New System.Drawing.Size(691, 13)
        Me.txtPS7_KB1.TabIndex = 26
        Me.txtPS7_KB1.Text = "Способ и дата представления резидентом документов для оформления (переоформления" &
    ", принятия на обслуживание, закрытия) ПС:"
        '
        'toolTip
        '
        Me.toolTip.AutoPopDelay = 10000
        Me.toolTip.InitialDelay = 500
        Me.toolTip.ReshowDelay = 100
        '
        'FrmXmlDoc_PsContract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(792, 609)
        Me.Controls.Add(Me.gbPS)
        Me.Controls.Add(Me.tbDate)
        Me.Controls.Add(Me.tbPasport_3)
        Me.Controls.Add(Me.tbPasport_2)
        Me.Controls.Add(Me.tbBank)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.tbPasport_1)
        Me.Controls.Add(Me.txtBank)
        Me.Controls.Add(Me.cbPasport_22)
        Me.Controls.Add(Me.cbPasport_20)
        Me.Controls.Add(Me.txtPassportSep4)
        Me.Controls.Add(Me.txtPassportSep3)
        Me.Controls.Add(Me.txtPassportSep2)
        Me.Controls.Add(Me.txtPassportSep1)
        Me.Controls.Add(Me.txtPassportN)
        Me.Controls.Add(Me.txtDate)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(808, 648)
        Me.Name = "FrmXmlDoc_PsContract"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Паспорт сделки, оформленный по контракту (по форме Инструкции 138-И)"
        Me.Icon = My.Resources.Resources.ico_UK
        Me.gbPS.ResumeLayout(False)
        Me.gbPS.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.tabInPart.ResumeLayout(False)
        CType(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMainInPart.ResumeLayout(False)
        Me.gbMainInPart.PerformLayout()
        Me.tabDogovor.ResumeLayout(False)
        Me.tabDogovor.PerformLayout()
        Me.tabPsPerevod.ResumeLayout(False)
        CType(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPsMod.ResumeLayout(False)
        CType(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPasport0.ResumeLayout(False)
        Me.tabPasport0.PerformLayout()
        Me.tabRazresh.ResumeLayout(False)
        Me.gbR7_2.ResumeLayout(False)
        Me.gbR7_2.PerformLayout()
        Me.gbRAZR.ResumeLayout(False)
        Me.gbRAZR.PerformLayout()
        Me.tabOplata.ResumeLayout(False)
        CType(Me.gvOPLATA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSprConfirm1.ResumeLayout(False)
        CType(Me.gvPD_III_I, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSprConfirm2.ResumeLayout(False)
        CType(Me.gvPD_III_II, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabR_IV_I.ResumeLayout(False)
        CType(Me.gvVIOLATIONS_IV_I, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabR_IV_II.ResumeLayout(False)
        CType(Me.gvVIOLATIONS_IV_II, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabR_V.ResumeLayout(False)
        CType(Me.gvSALDO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPS_7.ResumeLayout(False)
        Me.tabPS_7.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
