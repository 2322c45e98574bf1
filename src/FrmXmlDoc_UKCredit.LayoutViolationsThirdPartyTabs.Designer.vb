Partial Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle143 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle144 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle145 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle146 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle147 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle148 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle149 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle150 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle151 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle152 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle153 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle154 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle155 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle156 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle157 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle158 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle159 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle160 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle161 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle162 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle163 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle164 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle165 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle166 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle167 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle168 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle169 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle170 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle171 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle172 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle173 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle174 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle175 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle176 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle177 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle178 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle179 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle180 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle181 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle182 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle183 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle184 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle185 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'D506
        '
        Me.D506.HeaderText = "Сумма обязательтв по основному долгу, исполненных иным способом"
        Me.D506.Name = "D506"
        Me.D506.ReadOnly = True
        Me.D506.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D506.Width = 194
        '
        'D507
        '
        Me.D507.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D507.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D507.DataPropertyName = "D507"
        DataGridViewCellStyle143.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D507.DefaultCellStyle = DataGridViewCellStyle143
        Me.D507.HeaderText = "Сумма недопоступления"
        Me.D507.Name = "D507"
        Me.D507.ReadOnly = True
        Me.D507.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D507.Width = 116
        '
        'D508
        '
        Me.D508.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D508.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D508.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D508.DataPropertyName = "D508"
        DataGridViewCellStyle144.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D508.DefaultCellStyle = DataGridViewCellStyle144
        Me.D508.HeaderText = "Дата передачи информации в орган валютного контроля"
        Me.D508.Name = "D508"
        Me.D508.ReadOnly = True
        Me.D508.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D508.Width = 145
        '
        'R_V_I_REGN0
        '
        Me.R_V_I_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_V_I_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_I_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_V_I_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle145.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_I_REGN0.DefaultCellStyle = DataGridViewCellStyle145
        Me.R_V_I_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.R_V_I_REGN0.Name = "R_V_I_REGN0"
        Me.R_V_I_REGN0.ReadOnly = True
        Me.R_V_I_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R_V_I_REGN0.Width = 92
        '
        'R_V_I_DATE
        '
        Me.R_V_I_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_V_I_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_I_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_V_I_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle146.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_I_DATE.DefaultCellStyle = DataGridViewCellStyle146
        Me.R_V_I_DATE.HeaderText = "Дата последней корректировки"
        Me.R_V_I_DATE.Name = "R_V_I_DATE"
        Me.R_V_I_DATE.ReadOnly = True
        Me.R_V_I_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.R_V_I_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_PS_IV_I_VBK_ID
        '
        Me.XML_VBK_PS_IV_I_VBK_ID.AllowUserToSee = False
        Me.XML_VBK_PS_IV_I_VBK_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_IV_I_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_I_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_IV_I_VBK_ID.DataPropertyName = "XML_VBK_PS_IV_I_VBK_ID"
        DataGridViewCellStyle147.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_I_VBK_ID.DefaultCellStyle = DataGridViewCellStyle147
        Me.XML_VBK_PS_IV_I_VBK_ID.HeaderText = "XML_VBK_PS_IV_I_VBK_ID"
        Me.XML_VBK_PS_IV_I_VBK_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_IV_I_VBK_ID.Name = "XML_VBK_PS_IV_I_VBK_ID"
        Me.XML_VBK_PS_IV_I_VBK_ID.ReadOnly = True
        Me.XML_VBK_PS_IV_I_VBK_ID.Visible = False
        Me.XML_VBK_PS_IV_I_VBK_ID.Width = 50
        '
        'tabR_V_II
        '
        Me.tabR_V_II.Controls.Add(Me.gvVIOLATIONS_V_II)
        Me.tabR_V_II.Location = New System.Drawing.Point(4, 130)
        Me.tabR_V_II.Name = "tabR_V_II"
        Me.tabR_V_II.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_V_II.Size = New System.Drawing.Size(743, 269)
        Me.tabR_V_II.TabIndex = 19
        Me.tabR_V_II.Text = "Подраздел V.II"
        Me.tabR_V_II.UseVisualStyleBackColor = True
        '
        'gvVIOLATIONS_V_II
        '
        Me.gvVIOLATIONS_V_II.AllowUserToAddRows = False
        Me.gvVIOLATIONS_V_II.AllowUserToDeleteRows = False
        Me.gvVIOLATIONS_V_II.AllowUserToOrderColumns = True
        Me.gvVIOLATIONS_V_II.AllowUserToResizeRows = False
        DataGridViewCellStyle148.BackColor = System.Drawing.Color.LightGray
        Me.gvVIOLATIONS_V_II.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle148
        Me.gvVIOLATIONS_V_II.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle149.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle149.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle149.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle149.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle149.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle149.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle149.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_V_II.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle149
        Me.gvVIOLATIONS_V_II.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvVIOLATIONS_V_II.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D522, Me.D523, Me.D524, Me.D525, Me.D526, Me.D527, Me.D528, Me.R_V_II_REGN0, Me.R_V_II_DATE, Me.XML_VBK_PS_IV_II_VBK_ID})
        DataGridViewCellStyle150.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle150.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle150.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle150.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle150.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle150.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle150.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvVIOLATIONS_V_II.DefaultCellStyle = DataGridViewCellStyle150
        Me.gvVIOLATIONS_V_II.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvVIOLATIONS_V_II.Legend = Nothing
        Me.gvVIOLATIONS_V_II.Location = New System.Drawing.Point(3, 3)
        Me.gvVIOLATIONS_V_II.Name = "gvVIOLATIONS_V_II"
        Me.gvVIOLATIONS_V_II.ReadOnly = True
        Me.gvVIOLATIONS_V_II.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle151.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle151.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle151.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle151.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle151.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle151.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle151.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_V_II.RowHeadersDefaultCellStyle = DataGridViewCellStyle151
        Me.gvVIOLATIONS_V_II.RowHeadersWidth = 45
        Me.gvVIOLATIONS_V_II.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle152.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvVIOLATIONS_V_II.RowsDefaultCellStyle = DataGridViewCellStyle152
        Me.gvVIOLATIONS_V_II.RowsNumbering = True
        Me.gvVIOLATIONS_V_II.RowTemplate.Height = 19
        Me.gvVIOLATIONS_V_II.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvVIOLATIONS_V_II.Size = New System.Drawing.Size(737, 263)
        Me.gvVIOLATIONS_V_II.TabIndex = 2
        '
        'D522
        '
        Me.D522.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D522.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D522.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D522.DataPropertyName = "D522"
        DataGridViewCellStyle153.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D522.DefaultCellStyle = DataGridViewCellStyle153
        Me.D522.HeaderText = "Дата"
        Me.D522.Name = "D522"
        Me.D522.ReadOnly = True
        Me.D522.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D522.Width = 74
        '
        'D523
        '
        Me.D523.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D523.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D523.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D523.DataPropertyName = "D523"
        DataGridViewCellStyle154.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D523.DefaultCellStyle = DataGridViewCellStyle154
        Me.D523.HeaderText = "Код валюты договора"
        Me.D523.Name = "D523"
        Me.D523.ReadOnly = True
        Me.D523.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D523.Width = 75
        '
        'D524
        '
        Me.D524.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D524.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D524.DataPropertyName = "D524"
        DataGridViewCellStyle155.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D524.DefaultCellStyle = DataGridViewCellStyle155
        Me.D524.HeaderText = "Ожидаемая сумма поступлений в счет выплаты процентных платежей"
        Me.D524.Name = "D524"
        Me.D524.ReadOnly = True
        Me.D524.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D524.Width = 185
        '
        'D525
        '
        Me.D525.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D525.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D525.DataPropertyName = "D525"
        DataGridViewCellStyle156.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D525.DefaultCellStyle = DataGridViewCellStyle156
        Me.D525.HeaderText = "Зачислено в счет выплаты процентных платежей"
        Me.D525.Name = "D525"
        Me.D525.ReadOnly = True
        Me.D525.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D525.Width = 153
        '
        'D526
        '
        Me.D526.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D526.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D526.DataPropertyName = "D526"
        DataGridViewCellStyle157.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D526.DefaultCellStyle = DataGridViewCellStyle157
        Me.D526.HeaderText = "Сумма обязательтв по процентным платежам, исполненных иным способом"
        Me.D526.Name = "D526"
        Me.D526.ReadOnly = True
        Me.D526.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D526.Width = 194
        '
        'D527
        '
        Me.D527.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D527.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D527.DataPropertyName = "D527"
        DataGridViewCellStyle158.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D527.DefaultCellStyle = DataGridViewCellStyle158
        Me.D527.HeaderText = "Сумма недопоступления"
        Me.D527.Name = "D527"
        Me.D527.ReadOnly = True
        Me.D527.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D527.Width = 116
        '
        'D528
        '
        Me.D528.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D528.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D528.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D528.DataPropertyName = "D528"
        DataGridViewCellStyle159.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D528.DefaultCellStyle = DataGridViewCellStyle159
        Me.D528.HeaderText = "Дата передачи информации в орган валютного контроля"
        Me.D528.Name = "D528"
        Me.D528.ReadOnly = True
        Me.D528.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D528.Width = 145
        '
        'R_V_II_REGN0
        '
        Me.R_V_II_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_V_II_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_II_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_V_II_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle160.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_II_REGN0.DefaultCellStyle = DataGridViewCellStyle160
        Me.R_V_II_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.R_V_II_REGN0.Name = "R_V_II_REGN0"
        Me.R_V_II_REGN0.ReadOnly = True
        Me.R_V_II_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R_V_II_REGN0.Width = 92
        '
        'R_V_II_DATE
        '
        Me.R_V_II_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_V_II_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_II_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_V_II_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle161.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_V_II_DATE.DefaultCellStyle = DataGridViewCellStyle161
        Me.R_V_II_DATE.HeaderText = "Дата последней корректировки"
        Me.R_V_II_DATE.Name = "R_V_II_DATE"
        Me.R_V_II_DATE.ReadOnly = True
        Me.R_V_II_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.R_V_II_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_PS_IV_II_VBK_ID
        '
        Me.XML_VBK_PS_IV_II_VBK_ID.AllowUserToSee = False
        Me.XML_VBK_PS_IV_II_VBK_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_IV_II_VBK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_II_VBK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_IV_II_VBK_ID.DataPropertyName = "XML_VBK_PS_IV_II_VBK_ID"
        DataGridViewCellStyle162.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_II_VBK_ID.DefaultCellStyle = DataGridViewCellStyle162
        Me.XML_VBK_PS_IV_II_VBK_ID.FillWeight = 50.0!
        Me.XML_VBK_PS_IV_II_VBK_ID.HeaderText = "XML_VBK_PS_IV_II_VBK_ID"
        Me.XML_VBK_PS_IV_II_VBK_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_IV_II_VBK_ID.Name = "XML_VBK_PS_IV_II_VBK_ID"
        Me.XML_VBK_PS_IV_II_VBK_ID.ReadOnly = True
        Me.XML_VBK_PS_IV_II_VBK_ID.Visible = False
        Me.XML_VBK_PS_IV_II_VBK_ID.Width = 50
        '
        'tabPsThirdParty
        '
        Me.tabPsThirdParty.Controls.Add(Me.gvThirdParty)
        Me.tabPsThirdParty.Location = New System.Drawing.Point(4, 130)
        Me.tabPsThirdParty.Name = "tabPsThirdParty"
        Me.tabPsThirdParty.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPsThirdParty.Size = New System.Drawing.Size(743, 269)
        Me.tabPsThirdParty.TabIndex = 20
        Me.tabPsThirdParty.Text = "10. Сведения о третьем лице"
        Me.tabPsThirdParty.UseVisualStyleBackColor = True
        '
        'gvThirdParty
        '
        Me.gvThirdParty.AllowUserToAddRows = False
        Me.gvThirdParty.AllowUserToDeleteRows = False
        Me.gvThirdParty.AllowUserToOrderColumns = True
        Me.gvThirdParty.AllowUserToResizeRows = False
        DataGridViewCellStyle163.BackColor = System.Drawing.Color.LightGray
        Me.gvThirdParty.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle163
        Me.gvThirdParty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gvThirdParty.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle164.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle164.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle164.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle164.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle164.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle164.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle164.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvThirdParty.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle164
        Me.gvThirdParty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvThirdParty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XML_VBK_PS_THIRD_PARTY_ID, Me.XML_VBK_PS_THIRD_PARTY_NAME, Me.XML_VBK_PS_THIRD_PARTY_INN, Me.XML_VBK_PS_THIRD_PARTY_KODS})
        DataGridViewCellStyle165.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle165.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle165.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle165.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle165.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle165.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle165.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvThirdParty.DefaultCellStyle = DataGridViewCellStyle165
        Me.gvThirdParty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvThirdParty.Legend = Nothing
        Me.gvThirdParty.Location = New System.Drawing.Point(3, 3)
        Me.gvThirdParty.Name = "gvThirdParty"
        Me.gvThirdParty.ReadOnly = True
        DataGridViewCellStyle166.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle166.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle166.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle166.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle166.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle166.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle166.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvThirdParty.RowHeadersDefaultCellStyle = DataGridViewCellStyle166
        Me.gvThirdParty.RowHeadersWidth = 50
        Me.gvThirdParty.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle167.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvThirdParty.RowsDefaultCellStyle = DataGridViewCellStyle167
        Me.gvThirdParty.RowsNumbering = True
        Me.gvThirdParty.RowTemplate.Height = 19
        Me.gvThirdParty.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvThirdParty.Size = New System.Drawing.Size(737, 263)
        Me.gvThirdParty.TabIndex = 2
        '
        'XML_VBK_PS_THIRD_PARTY_ID
        '
        Me.XML_VBK_PS_THIRD_PARTY_ID.AllowUserToSee = False
        Me.XML_VBK_PS_THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_THIRD_PARTY_ID.DataPropertyName = "XML_VBK_PS_THIRD_PARTY_ID"
        DataGridViewCellStyle168.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle168
        Me.XML_VBK_PS_THIRD_PARTY_ID.HeaderText = "XML_VBK_PS_THIRD_PARTY_ID"
        Me.XML_VBK_PS_THIRD_PARTY_ID.IsPrimaryKey = True
        Me.XML_VBK_PS_THIRD_PARTY_ID.Name = "XML_VBK_PS_THIRD_PARTY_ID"
        Me.XML_VBK_PS_THIRD_PARTY_ID.ReadOnly = True
        Me.XML_VBK_PS_THIRD_PARTY_ID.Visible = False
        '
        'XML_VBK_PS_THIRD_PARTY_NAME
        '
        Me.XML_VBK_PS_THIRD_PARTY_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_THIRD_PARTY_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_THIRD_PARTY_NAME.DataPropertyName = "NAME"
        DataGridViewCellStyle169.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_THIRD_PARTY_NAME.DefaultCellStyle = DataGridViewCellStyle169
        Me.XML_VBK_PS_THIRD_PARTY_NAME.FillWeight = 277.0!
        Me.XML_VBK_PS_THIRD_PARTY_NAME.HeaderText = "Наименование"
        Me.XML_VBK_PS_THIRD_PARTY_NAME.Name = "XML_VBK_PS_THIRD_PARTY_NAME"
        Me.XML_VBK_PS_THIRD_PARTY_NAME.ReadOnly = True
        Me.XML_VBK_PS_THIRD_PARTY_NAME.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_PS_THIRD_PARTY_INN
        '
        Me.XML_VBK_PS_THIRD_PARTY_INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_THIRD_PARTY_INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_THIRD_PARTY_INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_THIRD_PARTY_INN.DataPropertyName = "INN"
        DataGridViewCellStyle170.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_PS_THIRD_PARTY_INN.DefaultCellStyle = DataGridViewCellStyle170
        Me.XML_VBK_PS_THIRD_PARTY_INN.FillWeight = 185.0!
        Me.XML_VBK_PS_THIRD_PARTY_INN.HeaderText = "ИНН"
        Me.XML_VBK_PS_THIRD_PARTY_INN.Name = "XML_VBK_PS_THIRD_PARTY_INN"
        Me.XML_VBK_PS_THIRD_PARTY_INN.ReadOnly = True
        Me.XML_VBK_PS_THIRD_PARTY_INN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XML_VBK_PS_THIRD_PARTY_INN.Width = 120
        '
        'XML_VBK_PS_THIRD_PARTY_KODS
        '
        Me.XML_VBK_PS_THIRD_PARTY_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.XML_VBK_PS_THIRD_PARTY_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_PS_THIRD_PARTY_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_PS_THIRD_PARTY_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle171.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_PS_THIRD_PARTY_KODS.DefaultCellStyle = DataGridViewCellStyle171
        Me.XML_VBK_PS_THIRD_PARTY_KODS.FillWeight = 72.0!
        Me.XML_VBK_PS_THIRD_PARTY_KODS.HeaderText = "Код страны"
        Me.XML_VBK_PS_THIRD_PARTY_KODS.Name = "XML_VBK_PS_THIRD_PARTY_KODS"
        Me.XML_VBK_PS_THIRD_PARTY_KODS.ReadOnly = True
        Me.XML_VBK_PS_THIRD_PARTY_KODS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XML_VBK_PS_THIRD_PARTY_KODS.Width = 60
        '
        'D301
        '
        Me.D301.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D301.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D301.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D301.DataPropertyName = "D301"
        DataGridViewCellStyle172.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D301.DefaultCellStyle = DataGridViewCellStyle172
        Me.D301.Frozen = True
        Me.D301.HeaderText = "№ п/п"
        Me.D301.Name = "D301"
        Me.D301.ReadOnly = True
        Me.D301.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D301.Width = 50
        '
        'D302
        '
        Me.D302.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D302.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D302.DataPropertyName = "D302"
        DataGridViewCellStyle173.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D302.DefaultCellStyle = DataGridViewCellStyle173
        Me.D302.HeaderText = "Номер ПД"
        Me.D302.Name = "D302"
        Me.D302.ReadOnly = True
        Me.D302.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D302.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D302.Width = 160
        '
        'D303
        '
        Me.D303.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D303.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D303.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D303.DataPropertyName = "D303"
        DataGridViewCellStyle174.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D303.DefaultCellStyle = DataGridViewCellStyle174
        Me.D303.HeaderText = "Дата ПД"
        Me.D303.Name = "D303"
        Me.D303.ReadOnly = True
        Me.D303.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D303.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D303.Width = 85
        '
        'D304
        '
        Me.D304.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D304.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D304.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D304.DataPropertyName = "D304"
        DataGridViewCellStyle175.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D304.DefaultCellStyle = DataGridViewCellStyle175
        Me.D304.HeaderText = "Код вида документа"
        Me.D304.Name = "D304"
        Me.D304.ReadOnly = True
        Me.D304.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D304.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D304.Width = 80
        '
        'F304
        '
        Me.F304.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F304.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F304.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(47)
        Me.F304.DataPropertyName = "F304"
        DataGridViewCellStyle176.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F304.DefaultCellStyle = DataGridViewCellStyle176
        Me.F304.HeaderText = "Идентификатор третьего лица"
        Me.F304.Name = "F304"
        Me.F304.ReadOnly = True
        '
        'D305
        '
        Me.D305.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D305.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D305.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D305.DataPropertyName = "D305"
        DataGridViewCellStyle177.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D305.DefaultCellStyle = DataGridViewCellStyle177
        Me.D305.HeaderText = "Код валюты документа"
        Me.D305.Name = "D305"
        Me.D305.ReadOnly = True
        Me.D305.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D305.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D305.Width = 80
        '
        'D306
        '
        Me.D306.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D306.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D306.DataPropertyName = "D306"
        DataGridViewCellStyle178.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D306.DefaultCellStyle = DataGridViewCellStyle178
        Me.D306.HeaderText = "Сумма в валюте документа"
        Me.D306.Name = "D306"
        Me.D306.ReadOnly = True
        Me.D306.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D306.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D307
        '
        Me.D307.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D307.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D307.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D307.DataPropertyName = "D307"
        DataGridViewCellStyle179.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D307.DefaultCellStyle = DataGridViewCellStyle179
        Me.D307.HeaderText = "Код валюты договора"
        Me.D307.Name = "D307"
        Me.D307.ReadOnly = True
        Me.D307.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D307.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D307.Width = 80
        '
        'D308
        '
        Me.D308.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D308.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D308.DataPropertyName = "D308"
        DataGridViewCellStyle180.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D308.DefaultCellStyle = DataGridViewCellStyle180
        Me.D308.HeaderText = "Сумма в валюте договора"
        Me.D308.Name = "D308"
        Me.D308.ReadOnly = True
        Me.D308.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D308.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D309
        '
        Me.D309.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D309.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D309.DataPropertyName = "D309"
        DataGridViewCellStyle181.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D309.DefaultCellStyle = DataGridViewCellStyle181
        Me.D309.HeaderText = "Признак изменения записи"
        Me.D309.Name = "D309"
        Me.D309.ReadOnly = True
        Me.D309.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D309.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D309.Width = 90
        '
        'D398
        '
        Me.D398.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D398.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D398.DataPropertyName = "D398"
        DataGridViewCellStyle182.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D398.DefaultCellStyle = DataGridViewCellStyle182
        Me.D398.HeaderText = "Примечание"
        Me.D398.MinimumWidth = 25
        Me.D398.Name = "D398"
        Me.D398.ReadOnly = True
        Me.D398.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D398.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D398.Width = 105
        '
        'SPR_CONFIRM_REGN0
        '
        Me.SPR_CONFIRM_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle183.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_REGN0.DefaultCellStyle = DataGridViewCellStyle183
        Me.SPR_CONFIRM_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.SPR_CONFIRM_REGN0.Name = "SPR_CONFIRM_REGN0"
        Me.SPR_CONFIRM_REGN0.ReadOnly = True
        Me.SPR_CONFIRM_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SPR_CONFIRM_REGN0.Width = 92
        '
        'SPR_CONFIRM_DATE
        '
        Me.SPR_CONFIRM_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle184.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_DATE.DefaultCellStyle = DataGridViewCellStyle184
        Me.SPR_CONFIRM_DATE.HeaderText = "Дата последней корректировки"
        Me.SPR_CONFIRM_DATE.Name = "SPR_CONFIRM_DATE"
        Me.SPR_CONFIRM_DATE.ReadOnly = True
        Me.SPR_CONFIRM_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_SPR_CONFIRM_ID
        '
        Me.XML_VBK_SPR_CONFIRM_ID.AllowUserToSee = False
        Me.XML_VBK_SPR_CONFIRM_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_SPR_CONFIRM_ID.DataPropertyName = "XML_VBK_SPR_CONFIRM_ID"
        DataGridViewCellStyle185.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM_ID.DefaultCellStyle = DataGridViewCellStyle185
        Me.XML_VBK_SPR_CONFIRM_ID.HeaderText = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM_ID.IsPrimaryKey = True
        Me.XML_VBK_SPR_CONFIRM_ID.Name = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM_ID.ReadOnly = True
        Me.XML_VBK_SPR_CONFIRM_ID.Visible = False
        '
        'FrmXmlDoc_UKCredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.bCancel
        Me.ClientSize = New System.Drawing.Size(792, 610)
        Me.Controls.Add(Me.gbPS)
        Me.Controls.Add(Me.tbDate)
        Me.Controls.Add(Me.tbPasport_3)
        Me.Controls.Add(Me.tbPasport_2)
        Me.Controls.Add(Me.bCheck)
        Me.Controls.Add(Me.bAccept)
        Me.Controls.Add(Me.tbBank)
        Me.Controls.Add(Me.bCancel)
        Me.Controls.Add(Me.bSave)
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
        Me.Icon = My.Resources.Resources.ico_UK
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(808, 648)
        Me.Name = "FrmXmlDoc_UKCredit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ведомость банковского контроля по кредитному договору"
        Me.tabP_Resident.ResumeLayout(False)
        Me.tabP_Resident.PerformLayout()
        Me.gbPS.ResumeLayout(False)
        Me.gbPS.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.tabInPart.ResumeLayout(False)
        Me.tabInPart.PerformLayout()
        Me.flowSearchExistsPartners.ResumeLayout(False)
        DirectCast(Me.gvIN_PART, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMainInPart.ResumeLayout(False)
        Me.gbMainInPart.PerformLayout()
        Me.tabDogovor.ResumeLayout(False)
        Me.tabDogovor.PerformLayout()
        Me.tabTransh.ResumeLayout(False)
        DirectCast(Me.gvTRANSH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPsPerevod.ResumeLayout(False)
        DirectCast(Me.gvPS_PEREVOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPsMod.ResumeLayout(False)
        DirectCast(Me.gvPS_MOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPasport0.ResumeLayout(False)
        Me.tabPasport0.PerformLayout()
        Me.tab71_72.ResumeLayout(False)
        Me.tab71_72.PerformLayout()
        Me.tab73.ResumeLayout(False)
        Me.tab73.PerformLayout()
        Me.tab81_82.ResumeLayout(False)
        Me.tab81_82.PerformLayout()
        DirectCast(Me.gvGRAF_VOZVR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab83_84.ResumeLayout(False)
        Me.tab83_84.PerformLayout()
        Me.tab85.ResumeLayout(False)
        DirectCast(Me.gvZAIM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabOplata.ResumeLayout(False)
        DirectCast(Me.gvOPLATA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSprConfirm.ResumeLayout(False)
        DirectCast(Me.gvSPR_CONFIRM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPS_7.ResumeLayout(False)
        Me.tabPS_7.PerformLayout()
        Me.tabR_IV.ResumeLayout(False)
        DirectCast(Me.gvZADOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabR_V_I.ResumeLayout(False)
        DirectCast(Me.gvVIOLATIONS_V_I, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabR_V_II.ResumeLayout(False)
        DirectCast(Me.gvVIOLATIONS_V_II, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPsThirdParty.ResumeLayout(False)
        DirectCast(Me.gvThirdParty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
