Partial Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle217 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle218 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle219 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle220 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle221 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle222 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle223 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle224 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle225 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle226 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle227 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle228 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle229 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle230 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle231 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle232 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle233 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle234 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle235 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle236 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle237 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle238 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle239 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle240 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle241 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle242 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle243 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle244 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle245 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle246 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle247 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle217.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D505.DefaultCellStyle = DataGridViewCellStyle217
        Me.D505.HeaderText = "Сумма по ПД, увеличивающим обязательства нерезидента"
        Me.D505.Name = "D505"
        Me.D505.ReadOnly = True
        Me.D505.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D505.Width = 118
        '
        'D506
        '
        Me.D506.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D506.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D506.DataPropertyName = "D506"
        DataGridViewCellStyle218.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D506.DefaultCellStyle = DataGridViewCellStyle218
        Me.D506.HeaderText = "Сумма по ПД, увеличивающим обязательства резидента"
        Me.D506.Name = "D506"
        Me.D506.ReadOnly = True
        Me.D506.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D506.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D506.Width = 114
        '
        'D507
        '
        Me.D507.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D507.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D507.DataPropertyName = "D507"
        DataGridViewCellStyle219.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D507.DefaultCellStyle = DataGridViewCellStyle219
        Me.D507.HeaderText = "Сумма по ПД, уменьшающим обязательства нерезидента перед резидентом"
        Me.D507.Name = "D507"
        Me.D507.ReadOnly = True
        Me.D507.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D507.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D507.Width = 200
        '
        'D508
        '
        Me.D508.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D508.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D508.DataPropertyName = "D508"
        DataGridViewCellStyle220.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D508.DefaultCellStyle = DataGridViewCellStyle220
        Me.D508.HeaderText = "Сумма по ПД, уменьшающим обязательства резидента перед нерезидентом"
        Me.D508.Name = "D508"
        Me.D508.ReadOnly = True
        Me.D508.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D508.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D508.Width = 185
        '
        'D509
        '
        Me.D509.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D509.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D509.DataPropertyName = "D509"
        DataGridViewCellStyle221.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D509.DefaultCellStyle = DataGridViewCellStyle221
        Me.D509.HeaderText = "Сальдо расчетов"
        Me.D509.Name = "D509"
        Me.D509.ReadOnly = True
        Me.D509.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D509.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D509.Width = 110
        '
        'RV_REGN0
        '
        Me.RV_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RV_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RV_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle222.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_REGN0.DefaultCellStyle = DataGridViewCellStyle222
        Me.RV_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.RV_REGN0.Name = "RV_REGN0"
        Me.RV_REGN0.ReadOnly = True
        Me.RV_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.RV_REGN0.Width = 92
        '
        'RV_DATE
        '
        Me.RV_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.RV_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RV_DATE.DataPropertyName = "DATE"
        DataGridViewCellStyle223.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RV_DATE.DefaultCellStyle = DataGridViewCellStyle223
        Me.RV_DATE.HeaderText = "Дата последней корректировки"
        Me.RV_DATE.Name = "RV_DATE"
        Me.RV_DATE.ReadOnly = True
        Me.RV_DATE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RV_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_RV_ID
        '
        Me.XML_VBK_RV_ID.AllowUserToSee = False
        Me.XML_VBK_RV_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_RV_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_RV_ID.DataPropertyName = "XML_VBK_RV_ID"
        DataGridViewCellStyle224.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.XML_VBK_RV_ID.DefaultCellStyle = DataGridViewCellStyle224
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
        Me.tabPS_7.Controls.Add(Me.tbKBDate1)
        Me.tabPS_7.Controls.Add(Me.cbKBPr1)
        Me.tabPS_7.Controls.Add(Me.txtPS7_KB1)
        Me.tabPS_7.Location = New System.Drawing.Point(4, 112)
        Me.tabPS_7.Name = "tabPS_7"
        Me.tabPS_7.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPS_7.Size = New System.Drawing.Size(743, 286)
        Me.tabPS_7.TabIndex = 12
        Me.tabPS_7.Text = "Справочная информация"
        Me.tabPS_7.UseVisualStyleBackColor = True
        '
        'tbKBDate1
        '
        Me.tbKBDate1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbKBDate1.Culture = New System.Globalization.CultureInfo("en-US")
        Me.tbKBDate1.HidePromptOnLeave = True
        Me.tbKBDate1.Location = New System.Drawing.Point(550, 60)
        Me.tbKBDate1.Mask = "00\/00\/0000"
        Me.tbKBDate1.Name = "tbKBDate1"
        Me.tbKBDate1.Size = New System.Drawing.Size(122, 20)
        Me.tbKBDate1.TabIndex = 18
        Me.tbKBDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbKBPr1
        '
        Me.cbKBPr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbKBPr1.DisplayMember = "key"
        Me.cbKBPr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKBPr1.FormattingEnabled = True
        Me.cbKBPr1.Location = New System.Drawing.Point(9, 59)
        Me.cbKBPr1.Name = "cbKBPr1"
        Me.cbKBPr1.Size = New System.Drawing.Size(509, 21)
        Me.cbKBPr1.TabIndex = 17
        Me.cbKBPr1.ValueMember = "value"
        '
        'txtPS7_KB1
        '
        Me.txtPS7_KB1.AutoSize = True
        Me.txtPS7_KB1.Location = New System.Drawing.Point(6, 34)
        Me.txtPS7_KB1.Name = "txtPS7_KB1"
        Me.txtPS7_KB1.Size = New System.Drawing.Size(442, 13)
        Me.txtPS7_KB1.TabIndex = 16
        Me.txtPS7_KB1.Text = "Способ и дата представления резидентом документов для снятия с учета контракта:"
        '
        'toolTip
        '
        Me.toolTip.AutoPopDelay = 10000
        Me.toolTip.InitialDelay = 500
        Me.toolTip.ReshowDelay = 100
        '
        'D201
        '
        Me.D201.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D201.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D201.DataPropertyName = "D201"
        DataGridViewCellStyle225.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D201.DefaultCellStyle = DataGridViewCellStyle225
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
        DataGridViewCellStyle226.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D202.DefaultCellStyle = DataGridViewCellStyle226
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
        DataGridViewCellStyle227.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D203.DefaultCellStyle = DataGridViewCellStyle227
        Me.D203.HeaderText = "Направление платежа"
        Me.D203.Name = "D203"
        Me.D203.ReadOnly = True
        Me.D203.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D203.Width = 93
        '
        'F203
        '
        Me.F203.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F203.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F203.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(47)
        Me.F203.DataPropertyName = "F203"
        DataGridViewCellStyle228.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F203.DefaultCellStyle = DataGridViewCellStyle228
        Me.F203.HeaderText = "Идентификатор третьего лица"
        Me.F203.Name = "F203"
        Me.F203.ReadOnly = True
        Me.F203.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D204
        '
        Me.D204.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D204.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D204.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D204.DataPropertyName = "D204"
        DataGridViewCellStyle229.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D204.DefaultCellStyle = DataGridViewCellStyle229
        Me.D204.HeaderText = "Код вида валютной операции"
        Me.D204.Name = "D204"
        Me.D204.ReadOnly = True
        Me.D204.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D204.Width = 86
        '
        'F204
        '
        Me.F204.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F204.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F204.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F204.DataPropertyName = "F204"
        DataGridViewCellStyle230.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F204.DefaultCellStyle = DataGridViewCellStyle230
        Me.F204.HeaderText = "Код вида работ, услуг"
        Me.F204.Name = "F204"
        Me.F204.ReadOnly = True
        Me.F204.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F204.Width = 65
        '
        'D205
        '
        Me.D205.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D205.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D205.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D205.DataPropertyName = "D205"
        DataGridViewCellStyle231.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D205.DefaultCellStyle = DataGridViewCellStyle231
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
        DataGridViewCellStyle232.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D206.DefaultCellStyle = DataGridViewCellStyle232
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
        DataGridViewCellStyle233.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D207.DefaultCellStyle = DataGridViewCellStyle233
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
        DataGridViewCellStyle234.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D208.DefaultCellStyle = DataGridViewCellStyle234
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
        DataGridViewCellStyle235.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D209.DefaultCellStyle = DataGridViewCellStyle235
        Me.D209.HeaderText = "Ожидаемый срок репатриации иностранной валюты и (или) валюты РФ"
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
        DataGridViewCellStyle236.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D210.DefaultCellStyle = DataGridViewCellStyle236
        Me.D210.HeaderText = "Код страны банка получателя (отправителя) платежа"
        Me.D210.Name = "D210"
        Me.D210.ReadOnly = True
        Me.D210.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D210.Width = 168
        '
        'D211
        '
        Me.D211.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D211.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D211.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D211.DataPropertyName = "D211"
        DataGridViewCellStyle237.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D211.DefaultCellStyle = DataGridViewCellStyle237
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
        DataGridViewCellStyle238.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D212.DefaultCellStyle = DataGridViewCellStyle238
        Me.D212.HeaderText = "Код страны банка - нерезидента"
        Me.D212.Name = "D212"
        Me.D212.ReadOnly = True
        Me.D212.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D212.Width = 89
        '
        'F212
        '
        Me.F212.DataPropertyName = "F212"
        Me.F212.HeaderText = "Наименование банка - нерезидента"
        Me.F212.Name = "F212"
        Me.F212.ReadOnly = True
        Me.F212.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F212.Width = 220
        '
        'F213
        '
        Me.F213.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F213.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F213.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F213.DataPropertyName = "F213"
        DataGridViewCellStyle239.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F213.DefaultCellStyle = DataGridViewCellStyle239
        Me.F213.HeaderText = "Код банка - нерезидента"
        Me.F213.Name = "F213"
        Me.F213.ReadOnly = True
        Me.F213.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F213.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F213.Width = 90
        '
        'F214
        '
        Me.F214.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F214.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F214.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F214.DataPropertyName = "F214"
        DataGridViewCellStyle240.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F214.DefaultCellStyle = DataGridViewCellStyle240
        Me.F214.HeaderText = "Номер счёта в банке - нерезиденте"
        Me.F214.Name = "F214"
        Me.F214.ReadOnly = True
        Me.F214.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F214.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.F214.Width = 220
        '
        'D213
        '
        Me.D213.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D213.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D213.DataPropertyName = "D213"
        DataGridViewCellStyle241.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D213.DefaultCellStyle = DataGridViewCellStyle241
        Me.D213.HeaderText = "Признак представления документов, связанных с проведением операций"
        Me.D213.Name = "D213"
        Me.D213.ReadOnly = True
        Me.D213.Width = 200
        '
        'D298
        '
        Me.D298.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D298.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D298.DataPropertyName = "D298"
        DataGridViewCellStyle242.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D298.DefaultCellStyle = DataGridViewCellStyle242
        Me.D298.HeaderText = "Примечание"
        Me.D298.Name = "D298"
        Me.D298.ReadOnly = True
        Me.D298.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D298.Width = 105
        '
        'D214
        '
        Me.D214.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D214.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D214.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D214.DataPropertyName = "D214"
        DataGridViewCellStyle243.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D214.DefaultCellStyle = DataGridViewCellStyle243
        Me.D214.HeaderText = "Код валюты корреспондентского счета"
        Me.D214.Name = "D214"
        Me.D214.ReadOnly = True
        Me.D214.Width = 120
        '
        'OPLATA_REGN0
        '
        Me.OPLATA_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPLATA_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_REGN0.DataPropertyName = "REGN0"
        DataGridViewCellStyle244.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_REGN0.DefaultCellStyle = DataGridViewCellStyle244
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
        DataGridViewCellStyle245.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_DATE.DefaultCellStyle = DataGridViewCellStyle245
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
        DataGridViewCellStyle246.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_FIXPL.DefaultCellStyle = DataGridViewCellStyle246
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
        DataGridViewCellStyle247.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_OPLATA_ID.DefaultCellStyle = DataGridViewCellStyle247
        Me.XML_VBK_OPLATA_ID.HeaderText = "XML_VBK_OPLATA_ID"
        Me.XML_VBK_OPLATA_ID.IsPrimaryKey = True
        Me.XML_VBK_OPLATA_ID.Name = "XML_VBK_OPLATA_ID"
        Me.XML_VBK_OPLATA_ID.ReadOnly = True
        Me.XML_VBK_OPLATA_ID.Visible = False
        Me.XML_VBK_OPLATA_ID.Width = 163
        '
        'FrmXmlDoc_UKContract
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
        Me.Icon = Global.ELSANOR.My.Resources.Resources.ico_UK
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(808, 648)
        Me.Name = "FrmXmlDoc_UKContract"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ведомость банковского контроля по контракту"
        Me.gbPS.ResumeLayout(False)
        Me.gbPS.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tabResident.ResumeLayout(False)
        Me.tabResident.PerformLayout()
        Me.tabInPart.ResumeLayout(False)
        Me.tabInPart.PerformLayout()
        Me.flowSearchExistsPartners.ResumeLayout(False)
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
        Me.tabRazresh.PerformLayout()
        Me.tabP_Resident.ResumeLayout(False)
        Me.tabP_Resident.PerformLayout()
        Me.tabPsThirdParty.ResumeLayout(False)
        CType(Me.gvThirdParty, System.ComponentModel.ISupportInitialize).EndInit()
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
