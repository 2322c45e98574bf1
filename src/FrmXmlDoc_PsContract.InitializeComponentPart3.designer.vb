Imports BCCAS

Partial Class FrmXmlDoc_PsContract

    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It must be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim dgvCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim AutoSizeNo As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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

        '
        'D301
        '
        Me.D301.Frozen = True
        Me.D301.HeaderText = "№ п/п"
        Me.D301.Name = "D301"
        Me.D301.ReadOnly = True
        Me.D301.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D301.Width = 50
        '
        'D302
        '
        dgvCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D302.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D302.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D302.DataPropertyName = "D302"
        Me.D302.DefaultCellStyle = dgvCellStyle1
        Me.D302.HeaderText = "Номер ПД"
        Me.D302.Name = "D302"
        Me.D302.ReadOnly = True
        Me.D302.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D302.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D302.Width = 160
        '
        'D303
        '
        dgvCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D303.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D303.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D303.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D303.DataPropertyName = "D303"
        Me.D303.DefaultCellStyle = dgvCellStyle2
        Me.D303.HeaderText = "Дата ПД"
        Me.D303.Name = "D303"
        Me.D303.ReadOnly = True
        Me.D303.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D303.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D303.Width = 85
        '
        'D304
        '
        dgvCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D304.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D304.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D304.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D304.DataPropertyName = "D304"
        Me.D304.DefaultCellStyle = dgvCellStyle3
        Me.D304.HeaderText = "Код вида документа"
        Me.D304.Name = "D304"
        Me.D304.ReadOnly = True
        Me.D304.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D304.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D304.Width = 80
        '
        'D305
        '
        dgvCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D305.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D305.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D305.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D305.DataPropertyName = "D305"
        Me.D305.DefaultCellStyle = dgvCellStyle4
        Me.D305.HeaderText = "Код валюты документа"
        Me.D305.Name = "D305"
        Me.D305.ReadOnly = True
        Me.D305.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D305.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D305.Width = 80
        '
        'D306
        '
        dgvCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D306.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D306.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D306.DataPropertyName = "D306"
        Me.D306.DefaultCellStyle = dgvCellStyle5
        Me.D306.HeaderText = "Сумма в валюте документа"
        Me.D306.Name = "D306"
        Me.D306.ReadOnly = True
        Me.D306.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D306.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D307
        '
        dgvCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D307.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D307.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D307.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D307.DataPropertyName = "D307"
        Me.D307.DefaultCellStyle = dgvCellStyle6
        Me.D307.HeaderText = "Код валюты контракта"
        Me.D307.Name = "D307"
        Me.D307.ReadOnly = True
        Me.D307.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D307.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D307.Width = 80
        '
        'D308
        '
        dgvCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D308.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D308.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D308.DataPropertyName = "D308"
        Me.D308.DefaultCellStyle = dgvCellStyle7
        Me.D308.HeaderText = "Сумма в валюте контракта"
        Me.D308.Name = "D308"
        Me.D308.ReadOnly = True
        Me.D308.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D308.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D309
        '
        dgvCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D309.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D309.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D309.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D309.DataPropertyName = "D309"
        Me.D309.DefaultCellStyle = dgvCellStyle8
        Me.D309.HeaderText = "Признак поставки"
        Me.D309.Name = "D309"
        Me.D309.ReadOnly = True
        Me.D309.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D309.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D309.Width = 81
        '
        'D310
        '
        dgvCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D310.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D310.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D310.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D310.DataPropertyName = "D310"
        Me.D310.DefaultCellStyle = dgvCellStyle9
        Me.D310.HeaderText = "Ожидаемый срок"
        Me.D310.Name = "D310"
        Me.D310.ReadOnly = True
        Me.D310.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D310.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D310.Width = 88
        '
        'D311
        '
        dgvCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D311.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D311.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D311.DataPropertyName = "D311"
        Me.D311.DefaultCellStyle = dgvCellStyle10
        Me.D311.HeaderText = "Признак изменения записи"
        Me.D311.MinimumWidth = 25
        Me.D311.Name = "D311"
        Me.D311.ReadOnly = True
        Me.D311.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D311.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D311.Width = 90
        '
        'D312
        '
        dgvCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D312.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D312.DataPropertyName = "D312"
        Me.D312.DefaultCellStyle = dgvCellStyle11
        Me.D312.HeaderText = "Код страны грузоотправителя (грузополучателя) / дополнительная информация по Д" &
    "Т"
        Me.D312.MinimumWidth = 25
        Me.D312.Name = "D312"
        Me.D312.ReadOnly = True
        Me.D312.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D312.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D312.Width = 250
        '
        'D398
        '
        dgvCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D398.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D398.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D398.DataPropertyName = "D398"
        Me.D398.DefaultCellStyle = dgvCellStyle12
        Me.D398.HeaderText = "Примечание"
        Me.D398.MinimumWidth = 25
        Me.D398.Name = "D398"
        Me.D398.ReadOnly = True
        Me.D398.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D398.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D398.Width = 200
        '
        'SPR_CONFIRM1_REGN0
        '
        dgvCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM1_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM1_REGN0.DataPropertyName = "REGN0"
        Me.SPR_CONFIRM1_REGN0.DefaultCellStyle = dgvCellStyle13
        Me.SPR_CONFIRM1_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.SPR_CONFIRM1_REGN0.Name = "SPR_CONFIRM1_REGN0"
        Me.SPR_CONFIRM1_REGN0.ReadOnly = True
        Me.SPR_CONFIRM1_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SPR_CONFIRM1_REGN0.Width = 92
        '
        'SPR_CONFIRM1_DATE
        '
        dgvCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM1_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM1_DATE.DataPropertyName = "DATE"
        Me.SPR_CONFIRM1_DATE.DefaultCellStyle = dgvCellStyle14
        Me.SPR_CONFIRM1_DATE.HeaderText = "Дата последней корректировки"
        Me.SPR_CONFIRM1_DATE.Name = "SPR_CONFIRM1_DATE"
        Me.SPR_CONFIRM1_DATE.ReadOnly = True
        Me.SPR_CONFIRM1_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_SPR_CONFIRM1_ID
        '
        dgvCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM1_ID.AllowUserToSee = False
        Me.XML_VBK_SPR_CONFIRM1_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM1_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_SPR_CONFIRM1_ID.DataPropertyName = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM1_ID.DefaultCellStyle = dgvCellStyle15
        Me.XML_VBK_SPR_CONFIRM1_ID.HeaderText = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM1_ID.IsPrimaryKey = True
        Me.XML_VBK_SPR_CONFIRM1_ID.Name = "XML_VBK_SPR_CONFIRM1_ID"
        Me.XML_VBK_SPR_CONFIRM1_ID.ReadOnly = True
        Me.XML_VBK_SPR_CONFIRM1_ID.Visible = False
        Me.XML_VBK_SPR_CONFIRM1_ID.Width = 203
        '
        'N_RAZDEL_VBK
        '
        dgvCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_RAZDEL_VBK.AllowUserToSee = False
        Me.N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_RAZDEL_VBK.DataPropertyName = "N_RAZDEL_VBK"
        Me.N_RAZDEL_VBK.DefaultCellStyle = dgvCellStyle16
        Me.N_RAZDEL_VBK.HeaderText = "N_RAZDEL_VBK"
        Me.N_RAZDEL_VBK.Name = "N_RAZDEL_VBK"
        Me.N_RAZDEL_VBK.ReadOnly = True
        Me.N_RAZDEL_VBK.Visible = False
        '
        'tabSprConfirm2
        '
        Me.tabSprConfirm2.Controls.Add(Me.gvPD_III_II)
        Me.tabSprConfirm2.Location = New System.Drawing.Point(4, 94)
        Me.tabSprConfirm2.Name = "tabSprConfirm2"
        Me.tabSprConfirm2.Padding = New System.Windows.Forms.Padding(3)
        Me.tabSprConfirm2.Size = New System.Drawing.Size(743, 304)
        Me.tabSprConfirm2.TabIndex = 13
        Me.tabSprConfirm2.Text = "III.II. Сведения о подтверждающих документах (справочно)"
        Me.tabSprConfirm2.UseVisualStyleBackColor = True
        '
        'gvPD_III_II
        '
        Me.gvPD_III_II.AllowUserToAddRows = False
        Me.gvPD_III_II.AllowUserToDeleteRows = False
        Me.gvPD_III_II.AllowUserToOrderColumns = True
        Me.gvPD_III_II.AllowUserToResizeRows = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.LightGray
        Me.gvPD_III_II.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.gvPD_III_II.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPD_III_II.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.gvPD_III_II.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvPD_III_II.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D341, Me.D342, Me.D343, Me.D344, Me.D345, Me.D346, Me.D347, Me.D348, Me.D349, Me.D350, Me.D351, Me.D352, Me.D397, Me.SPR_CONFIRM2_REGN0, Me.SPR_CONFIRM2_DATE, Me.XML_VBK_SPR_CONFIRM2_ID})
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvPD_III_II.DefaultCellStyle = DataGridViewCellStyle39
        Me.gvPD_III_II.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvPD_III_II.Legend = Nothing
        Me.gvPD_III_II.Location = New System.Drawing.Point(3, 3)
        Me.gvPD_III_II.Name = "gvPD_III_II"
        Me.gvPD_III_II.ReadOnly = True
        Me.gvPD_III_II.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvPD_III_II.RowHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.gvPD_III_II.RowHeadersVisible = False
        Me.gvPD_III_II.RowHeadersWidth = 35
        Me.gvPD_III_II.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvPD_III_II.RowsDefaultCellStyle = DataGridViewCellStyle41
        Me.gvPD_III_II.RowTemplate.Height = 19
        Me.gvPD_III_II.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvPD_III_II.Size = New System.Drawing.Size(737, 298)
        Me.gvPD_III_II.TabIndex = 2
        '
        'D341
        '
        AutoSizeNo.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D341.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D341.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D341.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D341.DataPropertyName = "D341"
        Me.D341.DefaultCellStyle = AutoSizeNo
        Me.D341.Frozen = True
        Me.D341.HeaderText = "№ п/п"
        Me.D341.Name = "D341"
        Me.D341.ReadOnly = True
        Me.D341.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D341.Width = 50
        '
        'D342
        '
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D342.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D342.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D342.DataPropertyName = "D342"
        Me.D342.DefaultCellStyle = DataGridViewCellStyle42
        Me.D342.HeaderText = "Номер ПД"
        Me.D342.Name = "D342"
        Me.D342.ReadOnly = True
        Me.D342.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D342.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D342.Width = 160
        '
        'D343
        '
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D343.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D343.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D343.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D343.DataPropertyName = "D343"
        Me.D343.DefaultCellStyle = DataGridViewCellStyle43
        Me.D343.HeaderText = "Дата ПД"
        Me.D343.Name = "D343"
        Me.D343.ReadOnly = True
        Me.D343.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D343.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D343.Width = 85
        '
        'D344
        '
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D344.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D344.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D344.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D344.DataPropertyName = "D344"
        Me.D344.DefaultCellStyle = DataGridViewCellStyle44
        Me.D344.HeaderText = "Код вида документа"
        Me.D344.Name = "D344"
        Me.D344.ReadOnly = True
        Me.D344.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D344.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D344.Width = 80
        '
        'D345
        '
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D345.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D345.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D345.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D345.DataPropertyName = "D345"
        Me.D345.DefaultCellStyle = DataGridViewCellStyle45
        Me.D345.HeaderText = "Код валюты документа"
        Me.D345.Name = "D345"
        Me.D345.ReadOnly = True
        Me.D345.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D345.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D345.Width = 80
        '
        'D346
        '
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D346.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D346.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D346.DataPropertyName = "D346"
        Me.D346.DefaultCellStyle = DataGridViewCellStyle46
        Me.D346.HeaderText = "Сумма в валюте документа"
        Me.D346.Name = "D346"
        Me.D346.ReadOnly = True
        Me.D346.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D346.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D347
        '
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D347.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D347.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D347.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D347.DataPropertyName = "D347"
        Me.D347.DefaultCellStyle = DataGridViewCellStyle47
        Me.D347.HeaderText = "Код валюты контракта"
        Me.D347.Name = "D347"
        Me.D347.ReadOnly = True
        Me.D347.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D347.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D347.Width = 80
        '
        'D348
        '
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D348.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D348.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D348.DataPropertyName = "D348"
        Me.D348.DefaultCellStyle = DataGridViewCellStyle48
        Me.D348.HeaderText = "Сумма в валюте контракта"
        Me.D348.Name = "D348"
        Me.D348.ReadOnly = True
        Me.D348.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D348.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D349
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D349.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D349.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D349.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D349.DataPropertyName = "D349"
        Me.D349.DefaultCellStyle = DataGridViewCellStyle49
        Me.D349.HeaderText = "Признак поставки"
        Me.D349.Name = "D349"
        Me.D349.ReadOnly = True
        Me.D349.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D349.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D349.Width = 81
        '
        'D350
        '
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D350.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D350.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D350.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D350.DataPropertyName = "D350"
        Me.D350.DefaultCellStyle = DataGridViewCellStyle50
        Me.D350.HeaderText = "Ожидаемый срок"
        Me.D350.Name = "D350"
        Me.D350.ReadOnly = True
        Me.D350.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D350.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D350.Width = 88
        '
        'D351
        '
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D351.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D351.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D351.DataPropertyName = "D351"
        Me.D351.DefaultCellStyle = DataGridViewCellStyle51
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
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D352.DataPropertyName = "D352"
        Me.D352.DefaultCellStyle = DataGridViewCellStyle52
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
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D397.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.D397.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D397.DataPropertyName = "D397"
        Me.D397.DefaultCellStyle = DataGridViewCellStyle53
        Me.D397.HeaderText = "Примечание"
        Me.D397.MinimumWidth = 25
        Me.D397.Name = "D397"
        Me.D397.ReadOnly = True
        Me.D397.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D397.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D397.Width = 200
        '
        'SPR_CONFIRM2_REGN0
        '
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM2_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_REGN0.DataPropertyName = "REGN0"
        Me.SPR_CONFIRM2_REGN0.DefaultCellStyle = DataGridViewCellStyle54
        Me.SPR_CONFIRM2_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.SPR_CONFIRM2_REGN0.Name = "SPR_CONFIRM2_REGN0"
        Me.SPR_CONFIRM2_REGN0.ReadOnly = True
        Me.SPR_CONFIRM2_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SPR_CONFIRM2_REGN0.Width = 92
        '
        'SPR_CONFIRM2_DATE
        '
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM2_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_CONFIRM2_DATE.DataPropertyName = "DATE"
        Me.SPR_CONFIRM2_DATE.DefaultCellStyle = DataGridViewCellStyle55
        Me.SPR_CONFIRM2_DATE.HeaderText = "Дата последней корректировки"
        Me.SPR_CONFIRM2_DATE.Name = "SPR_CONFIRM2_DATE"
        Me.SPR_CONFIRM2_DATE.ReadOnly = True
        Me.SPR_CONFIRM2_DATE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'XML_VBK_SPR_CONFIRM2_ID
        '
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM2_ID.AllowUserToSee = False
        Me.XML_VBK_SPR_CONFIRM2_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.XML_VBK_SPR_CONFIRM2_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.XML_VBK_SPR_CONFIRM2_ID.DataPropertyName = "XML_VBK_SPR_CONFIRM_ID"
        Me.XML_VBK_SPR_CONFIRM2_ID.DefaultCellStyle = DataGridViewCellStyle56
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
        Me.tabR_IV_I.Location = New System.Drawing.Point(4, 94)
        Me.tabR_IV_I.Name = "tabR_IV_I"
        Me.tabR_IV_I.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_IV_I.Size = New System.Drawing.Size(743, 304)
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
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.LightGray
        Me.gvVIOLATIONS_IV_I.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        Me.gvVIOLATIONS_IV_I.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_I.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.gvVIOLATIONS_IV_I.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gvVIOLATIONS_IV_I.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.D402, Me.D403, Me.D404, Me.D405, Me.D406, Me.D407, Me.D408, Me.R_IV_I_REGN0, Me.R_IV_I_DATE, Me.XML_VBK_PS_IV_I_VBK_ID})
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gvVIOLATIONS_IV_I.DefaultCellStyle = DataGridViewCellStyle59
        Me.gvVIOLATIONS_IV_I.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gvVIOLATIONS_IV_I.Legend = Nothing
        Me.gvVIOLATIONS_IV_I.Location = New System.Drawing.Point(3, 3)
        Me.gvVIOLATIONS_IV_I.Name = "gvVIOLATIONS_IV_I"
        Me.gvVIOLATIONS_IV_I.ReadOnly = True
        Me.gvVIOLATIONS_IV_I.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_I.RowHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.gvVIOLATIONS_IV_I.RowHeadersWidth = 45
        Me.gvVIOLATIONS_IV_I.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle61.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gvVIOLATIONS_IV_I.RowsDefaultCellStyle = DataGridViewCellStyle61
        Me.gvVIOLATIONS_IV_I.RowsNumbering = True
        Me.gvVIOLATIONS_IV_I.RowTemplate.Height = 19
        Me.gvVIOLATIONS_IV_I.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gvVIOLATIONS_IV_I.Size = New System.Drawing.Size(737, 298)
        Me.gvVIOLATIONS_IV_I.TabIndex = 1
        '
        'D402
        '
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D402.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D402.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D402.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D402.DataPropertyName = "D402"
        Me.D402.DefaultCellStyle = DataGridViewCellStyle62
        Me.D402.HeaderText = "Дата"
        Me.D402.Name = "D402"
        Me.D402.ReadOnly = True
        Me.D402.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D402.Width = 74
        '
        'D403
        '
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D403.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D403.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D403.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D403.DataPropertyName = "D403"
        Me.D403.DefaultCellStyle = DataGridViewCellStyle63
        Me.D403.HeaderText = "Код валюты контракта"
        Me.D403.Name = "D403"
        Me.D403.ReadOnly = True
        Me.D403.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D403.Width = 75
        '
        'D404
        '
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D404.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D404.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D404.DataPropertyName = "D404"
        Me.D404.DefaultCellStyle = DataGridViewCellStyle64
        Me.D404.HeaderText = "Ожидаемая сумма поступлений"
        Me.D404.Name = "D404"
        Me.D404.ReadOnly = True
        Me.D404.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D404.Width = 92
        '
        'D405
        '
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D405.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D405.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D405.DataPropertyName = "D405"
        Me.D405.DefaultCellStyle = DataGridViewCellStyle65
        Me.D405.HeaderText = "Зачислено в счет ожидаемой суммы поступлений"
        Me.D405.Name = "D405"
        Me.D405.ReadOnly = True
        Me.D405.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D405.Width = 141
        '
        'D406
        '
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D406.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D406.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D406.DataPropertyName = "D406"
        Me.D406.DefaultCellStyle = DataGridViewCellStyle66
        Me.D406.HeaderText = "Сумма обязательтв по контракту, исполненных иным способом"
        Me.D406.Name = "D406"
        Me.D406.ReadOnly = True
        Me.D406.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D406.Width = 177
        '
        'D407
        '
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D407.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.D407.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D407.DataPropertyName = "D407"
        Me.D407.DefaultCellStyle = DataGridViewCellStyle67
        Me.D407.HeaderText = "Сумма недопоступления"
        Me.D407.Name = "D407"
        Me.D407.ReadOnly = True
        Me.D407.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D407.Width = 123
        '
        'D408
        '
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D408.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D408.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D408.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D408.DataPropertyName = "D408"
        Me.D408.DefaultCellStyle = DataGridViewCellStyle68
        Me.D408.HeaderText = "Дата передачи информации в уполномоченный орган валютного контроля"
        Me.D408.Name = "D408"
        Me.D408.ReadOnly = True
        Me.D408.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D408.Width = 200
        '
        'R_IV_I_REGN0
        '
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_REGN0.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_I_REGN0.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_REGN0.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_I_REGN0.DataPropertyName = "REGN0"
        Me.R_IV_I_REGN0.DefaultCellStyle = DataGridViewCellStyle69
        Me.R_IV_I_REGN0.HeaderText = "Банк, отразивший в ВБК"
        Me.R_IV_I_REGN0.Name = "R_IV_I_REGN0"
        Me.R_IV_I_REGN0.ReadOnly = True
        Me.R_IV_I_REGN0.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.R_IV_I_REGN0.Width = 92
        '
        'R_IV_I_DATE
        '
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_DATE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.R_IV_I_DATE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.R_IV_I_DATE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.R_IV_I_DATE.DataPropertyName = "DATE"
        Me.R_IV_I_DATE.DefaultCellStyle = DataGridViewCellStyle70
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
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.XML_VBK_PS_IV_I_VBK_ID.DefaultCellStyle = DataGridViewCellStyle71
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
        Me.tabR_IV_II.Location = New System.Drawing.Point(4, 94)
        Me.tabR_IV_II.Name = "tabR_IV_II"
        Me.tabR_IV_II.Padding = New System.Windows.Forms.Padding(3)
        Me.tabR_IV_II.Size = New System.Drawing.Size(743, 304)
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
        DataGridViewCellStyle72.BackColor = System.Drawing.Color.LightGray
        Me.gvVIOLATIONS_IV_II.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle72
        Me.gvVIOLATIONS_IV_II.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle73.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle73.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle73.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle73.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle73.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle73.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gvVIOLATIONS_IV_II.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle73
        Me.gvVIOLATIONS_IV_II.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    End Sub

End Class
