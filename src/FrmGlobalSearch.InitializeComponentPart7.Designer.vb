Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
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
        Me.cmbOPL_VAL.DisplayMember = "KOD"
        Me.cmbOPL_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbOPL_VAL.FormattingEnabled = True
        Me.cmbOPL_VAL.Location = New System.Drawing.Point(203, 103)
        Me.cmbOPL_VAL.Name = "cmbOPL_VAL"
        Me.cmbOPL_VAL.Size = New System.Drawing.Size(76, 21)
        Me.cmbOPL_VAL.TabIndex = 7
        Me.cmbOPL_VAL.ValueMember = "KOD"
        '
        'lbOPL_VAL
        '
        Me.lbOPL_VAL.BackColor = System.Drawing.Color.Silver
        Me.lbOPL_VAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbOPL_VAL.ForeColor = System.Drawing.Color.Black
        Me.lbOPL_VAL.Location = New System.Drawing.Point(6, 103)
        Me.lbOPL_VAL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbOPL_VAL.Name = "lbOPL_VAL"
        Me.lbOPL_VAL.Size = New System.Drawing.Size(191, 20)
        Me.lbOPL_VAL.TabIndex = 60
        Me.lbOPL_VAL.Text = "Код валюты"
        Me.lbOPL_VAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REFER
        '
        Me.tbD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REFER.ForeColor = System.Drawing.Color.Black
        Me.tbD_REFER.Location = New System.Drawing.Point(203, 55)
        Me.tbD_REFER.MaxLength = 10
        Me.tbD_REFER.Name = "tbD_REFER"
        Me.tbD_REFER.Size = New System.Drawing.Size(100, 20)
        Me.tbD_REFER.TabIndex = 4
        '
        'lbD_REFER
        '
        Me.lbD_REFER.BackColor = System.Drawing.Color.Silver
        Me.lbD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbD_REFER.ForeColor = System.Drawing.Color.Black
        Me.lbD_REFER.Location = New System.Drawing.Point(6, 55)
        Me.lbD_REFER.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbD_REFER.Name = "lbD_REFER"
        Me.lbD_REFER.Size = New System.Drawing.Size(191, 20)
        Me.lbD_REFER.TabIndex = 59
        Me.lbD_REFER.Text = "Дата операции"
        Me.lbD_REFER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOPL_U_ISB_ID
        '
        Me.tbOPL_U_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOPL_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOPL_U_ISB_ID.ForeColor = System.Drawing.Color.Black
        Me.tbOPL_U_ISB_ID.Location = New System.Drawing.Point(203, 7)
        Me.tbOPL_U_ISB_ID.MaxLength = 40
        Me.tbOPL_U_ISB_ID.Name = "tbOPL_U_ISB_ID"
        Me.tbOPL_U_ISB_ID.Size = New System.Drawing.Size(660, 20)
        Me.tbOPL_U_ISB_ID.TabIndex = 1
        '
        'lbOPL_U_ISB_ID
        '
        Me.lbOPL_U_ISB_ID.BackColor = System.Drawing.Color.Silver
        Me.lbOPL_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbOPL_U_ISB_ID.ForeColor = System.Drawing.Color.Black
        Me.lbOPL_U_ISB_ID.Location = New System.Drawing.Point(6, 7)
        Me.lbOPL_U_ISB_ID.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbOPL_U_ISB_ID.Name = "lbOPL_U_ISB_ID"
        Me.lbOPL_U_ISB_ID.Size = New System.Drawing.Size(191, 20)
        Me.lbOPL_U_ISB_ID.TabIndex = 57
        Me.lbOPL_U_ISB_ID.Text = "Уникальный идентификатор"
        Me.lbOPL_U_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbGroups
        '
        Me.lbGroups.BackColor = System.Drawing.Color.Silver
        Me.lbGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbGroups.ForeColor = System.Drawing.Color.Black
        Me.lbGroups.Location = New System.Drawing.Point(6, 16)
        Me.lbGroups.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbGroups.Name = "lbGroups"
        Me.lbGroups.Size = New System.Drawing.Size(176, 20)
        Me.lbGroups.TabIndex = 11
        Me.lbGroups.Text = "Группа Клиентов Банка"
        Me.lbGroups.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbResidents
        '
        Me.lbResidents.BackColor = System.Drawing.Color.Silver
        Me.lbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbResidents.ForeColor = System.Drawing.Color.Black
        Me.lbResidents.Location = New System.Drawing.Point(6, 41)
        Me.lbResidents.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbResidents.Name = "lbResidents"
        Me.lbResidents.Size = New System.Drawing.Size(176, 20)
        Me.lbResidents.TabIndex = 12
        Me.lbResidents.Text = "Клиент Банка"
        Me.lbResidents.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbGroups.ForeColor = System.Drawing.Color.Black
        Me.cmbGroups.FormattingEnabled = True
        Me.cmbGroups.Location = New System.Drawing.Point(188, 16)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(693, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.ForeColor = System.Drawing.Color.Black
        Me.cmbResidents.FormattingEnabled = True
        Me.cmbResidents.Location = New System.Drawing.Point(188, 41)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(603, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(807, 568)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.TabStop = False
        Me.btnClose.Text = "Закрыть"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnShowDoc
        '
        Me.btnShowDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShowDoc.Location = New System.Drawing.Point(9, 568)
        Me.btnShowDoc.Name = "btnShowDoc"
        Me.btnShowDoc.Size = New System.Drawing.Size(127, 23)
        Me.btnShowDoc.TabIndex = 14
        Me.btnShowDoc.TabStop = False
        Me.btnShowDoc.Text = "Перейти к документу"
        Me.btnShowDoc.UseVisualStyleBackColor = True
        '
        'btnResidentFindInCmb
        '
        Me.btnResidentFindInCmb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResidentFindInCmb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnResidentFindInCmb.Image = My.Resources.Resources.img_Find_16x16
        Me.btnResidentFindInCmb.Location = New System.Drawing.Point(797, 40)
        Me.btnResidentFindInCmb.Name = "btnResidentFindInCmb"
        Me.btnResidentFindInCmb.Size = New System.Drawing.Size(24, 23)
        Me.btnResidentFindInCmb.TabIndex = 15
        Me.btnResidentFindInCmb.TabStop = False
        Me.ttSearch.SetToolTip(Me.btnResidentFindInCmb, "Поиск в списке")
        '
        'btnResidentClear
        '
        Me.btnResidentClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResidentClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnResidentClear.Image = My.Resources.Resources.img_Clear_16x16
        Me.btnResidentClear.Location = New System.Drawing.Point(857, 40)
        Me.btnResidentClear.Name = "btnResidentClear"
        Me.btnResidentClear.Size = New System.Drawing.Size(24, 23)
        Me.btnResidentClear.TabIndex = 85
        Me.btnResidentClear.TabStop = False
        Me.btnResidentClear.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ttSearch.SetToolTip(Me.btnResidentClear, "Выбрать всех")
        '
        'btnResidentCurrent
        '
        Me.btnResidentCurrent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResidentCurrent.BackgroundImage = My.Resources.Resources.img_Resident
        Me.btnResidentCurrent.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnResidentCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnResidentCurrent.Location = New System.Drawing.Point(827, 40)
        Me.btnResidentCurrent.Name = "btnResidentCurrent"
        Me.btnResidentCurrent.Size = New System.Drawing.Size(24, 23)
        Me.btnResidentCurrent.TabIndex = 86
        Me.btnResidentCurrent.TabStop = False
        Me.btnResidentCurrent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ttSearch.SetToolTip(Me.btnResidentCurrent, "Выбрать текущего")
        '
        'tbPD_SPR_GUID
        '
        Me.tbPD_SPR_GUID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPD_SPR_GUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbPD_SPR_GUID.ForeColor = System.Drawing.Color.Black
        Me.tbPD_SPR_GUID.Location = New System.Drawing.Point(233, 31)
        Me.tbPD_SPR_GUID.MaxLength = 40
        Me.tbPD_SPR_GUID.Name = "tbPD_SPR_GUID"
        Me.tbPD_SPR_GUID.Size = New System.Drawing.Size(630, 20)
        Me.tbPD_SPR_GUID.TabIndex = 2
        '
        'lbPD_SPR_GUID
        '
        Me.lbPD_SPR_GUID.BackColor = System.Drawing.Color.Silver
        Me.lbPD_SPR_GUID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPD_SPR_GUID.ForeColor = System.Drawing.Color.Black
        Me.lbPD_SPR_GUID.Location = New System.Drawing.Point(6, 31)
        Me.lbPD_SPR_GUID.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbPD_SPR_GUID.Name = "lbPD_SPR_GUID"
        Me.lbPD_SPR_GUID.Size = New System.Drawing.Size(221, 20)
        Me.lbPD_SPR_GUID.TabIndex = 70
        Me.lbPD_SPR_GUID.Text = "Уникальный идентификатор СПД"
        Me.lbPD_SPR_GUID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PD_RESIDENT_ID
        '
        Me.PD_RESIDENT_ID.AllowUserToSee = False
        Me.PD_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle1
        Me.PD_RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.PD_RESIDENT_ID.IsPrimaryKey = True
        Me.PD_RESIDENT_ID.Name = "PD_RESIDENT_ID"
        Me.PD_RESIDENT_ID.ReadOnly = True
        Me.PD_RESIDENT_ID.Visible = False
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle2
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'PD_PS_ID
        '
        Me.PD_PS_ID.AllowUserToSee = False
        Me.PD_PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_PS_ID.DefaultCellStyle = DataGridViewCellStyle3
        Me.PD_PS_ID.HeaderText = "PS_ID"
        Me.PD_PS_ID.Name = "PD_PS_ID"
        Me.PD_PS_ID.ReadOnly = True
        Me.PD_PS_ID.Visible = False
        '
        'PD_PR_CLOSE
        '
        Me.PD_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_PR_CLOSE.ColumnHeaderVisible = False
        Me.PD_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.NullValue = Nothing
        Me.PD_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle4
        Me.PD_PR_CLOSE.HeaderText = "Документ закрыт для редактирования"
        Me.PD_PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.PD_PR_CLOSE.Name = "PD_PR_CLOSE"
        Me.PD_PR_CLOSE.ReadOnly = True
        Me.PD_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PD_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PD_PR_CLOSE.Width = 30
        '
        'PD_PR_LOAD
        '
        Me.PD_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_PR_LOAD.ColumnHeaderVisible = False
        Me.PD_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle5
        Me.PD_PR_LOAD.HeaderText = "Документ загружен из АБС"
        Me.PD_PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.PD_PR_LOAD.Name = "PD_PR_LOAD"
        Me.PD_PR_LOAD.ReadOnly = True
        Me.PD_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PD_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PD_PR_LOAD.Width = 30
        '
        'PD_NAMER_FOR_LIST
        '
        Me.PD_NAMER_FOR_LIST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_NAMER_FOR_LIST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_NAMER_FOR_LIST.DataPropertyName = "NAMER_FOR_LIST"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_NAMER_FOR_LIST.DefaultCellStyle = DataGridViewCellStyle6
        Me.PD_NAMER_FOR_LIST.HeaderText = "Наименование Клиента Банка"
        Me.PD_NAMER_FOR_LIST.Name = "PD_NAMER_FOR_LIST"
        Me.PD_NAMER_FOR_LIST.ReadOnly = True
        Me.PD_NAMER_FOR_LIST.Width = 240
        '
        'PRIZ_138_TEXT
        '
        Me.PRIZ_138_TEXT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_138_TEXT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138_TEXT.DataPropertyName = "PRIZ_138_TEXT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138_TEXT.DefaultCellStyle = DataGridViewCellStyle7
        Me.PRIZ_138_TEXT.HeaderText = "Нормативный правовой акт Банка России"
        Me.PRIZ_138_TEXT.Name = "PRIZ_138_TEXT"
        Me.PRIZ_138_TEXT.ReadOnly = True
        Me.PRIZ_138_TEXT.Width = 90
        '
        'PD_N_PS
        '
        Me.PD_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PD_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_N_PS.DefaultCellStyle = DataGridViewCellStyle8
        Me.PD_N_PS.HeaderText = "Номер УК ( ПС )"
        Me.PD_N_PS.Name = "PD_N_PS"
        Me.PD_N_PS.ReadOnly = True
        Me.PD_N_PS.Width = 143
        '
        'GridViewTextBoxColumn4
        '
        Me.GridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn4.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.GridViewTextBoxColumn4.DataPropertyName = "D_PS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle9
        Me.GridViewTextBoxColumn4.HeaderText = "Дата постановки на учёт"
        Me.GridViewTextBoxColumn4.Name = "GridViewTextBoxColumn4"
        Me.GridViewTextBoxColumn4.ReadOnly = True
        Me.GridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn4.Visible = False
        Me.GridViewTextBoxColumn4.Width = 85
        '
        'GridViewTextBoxColumn5
        '
        Me.GridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn5.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.GridViewTextBoxColumn5.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle10
        Me.GridViewTextBoxColumn5.HeaderText = "Дата снятия с учёта"
        Me.GridViewTextBoxColumn5.Name = "GridViewTextBoxColumn5"
        Me.GridViewTextBoxColumn5.ReadOnly = True
        Me.GridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn5.Visible = False
        Me.GridViewTextBoxColumn5.Width = 89
        '
        'GridViewTextBoxColumn6
        '
        Me.GridViewTextBoxColumn6.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn6.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn6.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle11
        Me.GridViewTextBoxColumn6.HeaderText = "Основание снятия с учёта"
        Me.GridViewTextBoxColumn6.Name = "GridViewTextBoxColumn6"
        Me.GridViewTextBoxColumn6.ReadOnly = True
        Me.GridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn6.Visible = False
        Me.GridViewTextBoxColumn6.Width = 89
        '
        'GridViewTextBoxColumn7
        '
        Me.GridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn7.DataPropertyName = "VID_KONTR"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle12
        Me.GridViewTextBoxColumn7.HeaderText = "Вид контракта (договора)"
        Me.GridViewTextBoxColumn7.Name = "GridViewTextBoxColumn7"
        Me.GridViewTextBoxColumn7.ReadOnly = True
        Me.GridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn7.Visible = False
        Me.GridViewTextBoxColumn7.Width = 72
        '
        'GridViewTextBoxColumn8
        '
        Me.GridViewTextBoxColumn8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn8.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle13
        Me.GridViewTextBoxColumn8.HeaderText = "Номер контракта (договора)"
        Me.GridViewTextBoxColumn8.Name = "GridViewTextBoxColumn8"
        Me.GridViewTextBoxColumn8.ReadOnly = True
        Me.GridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn8.Width = 130
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.GridViewTextBoxColumn9.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle14
        Me.GridViewTextBoxColumn9.HeaderText = "Дата контракта (договора)"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn9.Visible = False
        Me.GridViewTextBoxColumn9.Width = 83
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.DataPropertyName = "N_DOPSOGL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle15
        Me.GridViewTextBoxColumn10.HeaderText = "Номер доп. соглашения"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Visible = False
        Me.GridViewTextBoxColumn10.Width = 127
        '
        'GridViewTextBoxColumn11
        '
        Me.GridViewTextBoxColumn11.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn11.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn11.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn11.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.GridViewTextBoxColumn11.DataPropertyName = "D_DOPSOGL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle16
        Me.GridViewTextBoxColumn11.HeaderText = "Дата доп. соглашения"
        Me.GridViewTextBoxColumn11.Name = "GridViewTextBoxColumn11"
        Me.GridViewTextBoxColumn11.ReadOnly = True
        Me.GridViewTextBoxColumn11.Visible = False
        Me.GridViewTextBoxColumn11.Width = 83
        '
        'GridViewTextBoxColumn19
        '
        Me.GridViewTextBoxColumn19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn19.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn19.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn19.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.GridViewTextBoxColumn19.DataPropertyName = "D_END"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn19.DefaultCellStyle = DataGridViewCellStyle17
        Me.GridViewTextBoxColumn19.HeaderText = "Дата завершения исполнения обязательств"
        Me.GridViewTextBoxColumn19.Name = "GridViewTextBoxColumn19"
        Me.GridViewTextBoxColumn19.ReadOnly = True
        Me.GridViewTextBoxColumn19.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn19.Visible = False
        Me.GridViewTextBoxColumn19.Width = 124
        '
        'GridViewTextBoxColumn20
        '
        Me.GridViewTextBoxColumn20.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn20.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn20.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn20.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.GridViewTextBoxColumn20.DataPropertyName = "D_PRED"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn20.DefaultCellStyle = DataGridViewCellStyle18
        Me.GridViewTextBoxColumn20.HeaderText = "Дата заполнения справки"
        Me.GridViewTextBoxColumn20.Name = "GridViewTextBoxColumn20"
        Me.GridViewTextBoxColumn20.ReadOnly = True
        Me.GridViewTextBoxColumn20.Width = 81
        '
        'D_PRED_BANK
        '
        Me.D_PRED_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED_BANK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_PRED_BANK.DataPropertyName = "D_PRED_BANK"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "dd.MM.yyyy"
        Me.D_PRED_BANK.DefaultCellStyle = DataGridViewCellStyle19
        Me.D_PRED_BANK.HeaderText = "Дата представления справки"
        Me.D_PRED_BANK.Name = "D_PRED_BANK"
        Me.D_PRED_BANK.ReadOnly = True
        Me.D_PRED_BANK.Visible = False
        Me.D_PRED_BANK.Width = 98
        '
        'D_ACCEPT
        '
        Me.D_ACCEPT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_ACCEPT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_ACCEPT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_ACCEPT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_ACCEPT.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.D_ACCEPT.DefaultCellStyle = DataGridViewCellStyle20
        Me.D_ACCEPT.HeaderText = "Дата принятия справки"
        Me.D_ACCEPT.Name = "D_ACCEPT"
        Me.D_ACCEPT.ReadOnly = True
        Me.D_ACCEPT.Visible = False
        Me.D_ACCEPT.Width = 79
        '
        'SPR_ID
        '
        Me.SPR_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SPR_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_ID.DataPropertyName = "SPR_ID"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_ID.DefaultCellStyle = DataGridViewCellStyle21
        Me.SPR_ID.HeaderText = "Номер справки"
        Me.SPR_ID.Name = "SPR_ID"
        Me.SPR_ID.ReadOnly = True
        Me.SPR_ID.Width = 60
        '
        'NPP
        '
        Me.NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP.DefaultCellStyle = DataGridViewCellStyle22
        Me.NPP.HeaderText = "Номер строки"
        Me.NPP.Name = "NPP"
        Me.NPP.ReadOnly = True
        Me.NPP.Width = 60
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle23
        Me.N_GTD.HeaderText = "Номер документа"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 150
        '
        'D_DOC
        '
        Me.D_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "dd.MM.yyyy"
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle24
        Me.D_DOC.HeaderText = "Дата документа"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 80
        '
        'KODD
        '
        Me.KODD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle25
        Me.KODD.HeaderText = "Код вида документа"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 72
        '
        'DIRECTION
        '
        Me.DIRECTION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle26
        Me.DIRECTION.HeaderText = "Детализация ПД"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Visible = False
        Me.DIRECTION.Width = 87
        '
        'GridViewTextBoxColumn21
        '
        Me.GridViewTextBoxColumn21.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn21.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn21.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn21.DataPropertyName = "TYPE"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn21.DefaultCellStyle = DataGridViewCellStyle27
        Me.GridViewTextBoxColumn21.HeaderText = "Детализация ПД для смешанных контрактов"
        Me.GridViewTextBoxColumn21.Name = "GridViewTextBoxColumn21"
        Me.GridViewTextBoxColumn21.ReadOnly = True
        Me.GridViewTextBoxColumn21.Visible = False
        Me.GridViewTextBoxColumn21.Width = 122
        '
        'VALP
        '
        Me.VALP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle28
        Me.VALP.HeaderText = "Код валюты документа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 81
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle29.Format = "N2"
        Me.SUMP.DefaultCellStyle = DataGridViewCellStyle29
        Me.SUMP.HeaderText = "Сумма в валюте документа"
        Me.SUMP.Name = "SUMP"
        Me.SUMP.ReadOnly = True
        '
        'SUMP_OZHID
        '
        Me.SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle30
        Me.SUMP_OZHID.HeaderText = "Сумма в валюте документа по признаку 2 или 3"
        Me.SUMP_OZHID.Name = "SUMP_OZHID"
        Me.SUMP_OZHID.ReadOnly = True
        Me.SUMP_OZHID.Width = 123
        '
        'GridViewTextBoxColumn22
        '
        Me.GridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn22.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn22.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn22.DataPropertyName = "VALK"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle31
        Me.GridViewTextBoxColumn22.HeaderText = "Код валюты контракта (договора)"
        Me.GridViewTextBoxColumn22.Name = "GridViewTextBoxColumn22"
        Me.GridViewTextBoxColumn22.ReadOnly = True
        Me.GridViewTextBoxColumn22.Width = 97
        '
        'GridViewTextBoxColumn23
        '
        Me.GridViewTextBoxColumn23.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn23.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn23.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.GridViewTextBoxColumn23.DataPropertyName = "SUMK"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.GridViewTextBoxColumn23.DefaultCellStyle = DataGridViewCellStyle32
        Me.GridViewTextBoxColumn23.HeaderText = "Сумма в валюте контракта (договора)"
        Me.GridViewTextBoxColumn23.Name = "GridViewTextBoxColumn23"
        Me.GridViewTextBoxColumn23.ReadOnly = True
        Me.GridViewTextBoxColumn23.Width = 120
        '
        'SUMK_OZHID
        '
        Me.SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle33.Format = "N2"
        Me.SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle33
        Me.SUMK_OZHID.HeaderText = "Сумма в валюте контракта (договора) по признаку 2 или 3"
        Me.SUMK_OZHID.Name = "SUMK_OZHID"
        Me.SUMK_OZHID.ReadOnly = True
        Me.SUMK_OZHID.Width = 150
        '
        'PRIZ_POST
        '
        Me.PRIZ_POST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle34
        Me.PRIZ_POST.HeaderText = "Признак поставки"
        Me.PRIZ_POST.Name = "PRIZ_POST"
        Me.PRIZ_POST.ReadOnly = True
        Me.PRIZ_POST.Width = 63
        '
        'D_OZHID
        '
        Me.D_OZHID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle35
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 88
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle36
        Me.KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.Width = 118
        '
        'KOR
        '
        Me.KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.NullValue = Nothing
        Me.KOR.DefaultCellStyle = DataGridViewCellStyle37
        Me.KOR.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOR.HeaderText = "Признак корректировки"
        Me.KOR.Image = My.Resources.Resources.img_Check_16x16
        Me.KOR.Name = "KOR"
        Me.KOR.ReadOnly = True
        Me.KOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.KOR.Width = 97
        '
        'D_SPR_PREV
        '
        Me.D_SPR_PREV.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_SPR_PREV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_SPR_PREV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_SPR_PREV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat
        Me.D_SPR_PREV.DataPropertyName = "D_SPR_PREV"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.D_SPR_PREV.DefaultCellStyle = DataGridViewCellStyle38
        Me.D_SPR_PREV.HeaderText = "Дата ранее принятой СПД"
        Me.D_SPR_PREV.Name = "D_SPR_PREV"
        Me.D_SPR_PREV.ReadOnly = True
        Me.D_SPR_PREV.Width = 92
        '
        'N_KOR
        '
        Me.N_KOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KOR.DataPropertyName = "N_KOR"
    End Sub

End Class
