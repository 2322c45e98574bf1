Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUK_Contract))
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.DefaultCellStyle = DataGridViewCellStyle17
        Me.TYPE_99010.HeaderText = "Детализация кода 99010"
        Me.TYPE_99010.Name = "TYPE_99010"
        Me.TYPE_99010.ReadOnly = True
        Me.TYPE_99010.Visible = False
        Me.TYPE_99010.Width = 134
        '
        'DKOR
        '
        Me.DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd.MM.yyyy"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.DKOR.DefaultCellStyle = DataGridViewCellStyle21
        Me.DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.DKOR.Name = "DKOR"
        Me.DKOR.ReadOnly = True
        Me.DKOR.Visible = False
        Me.DKOR.Width = 138
        '
        'OPL_U_ISB_ID
        '
        Me.OPL_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.OPL_U_ISB_ID.HeaderText = "Уникальный идентификатор платежа"
        Me.OPL_U_ISB_ID.Name = "OPL_U_ISB_ID"
        Me.OPL_U_ISB_ID.ReadOnly = True
        Me.OPL_U_ISB_ID.Visible = False
        Me.OPL_U_ISB_ID.Width = 260
        '
        'PR_CASH
        '
        Me.PR_CASH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CASH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_CASH.DataPropertyName = "PR_CASH"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_CASH.DefaultCellStyle = DataGridViewCellStyle19
        Me.PR_CASH.HeaderText = "Проведение расчётов с нерезидентами в наличной форме"
        Me.PR_CASH.Name = "PR_CASH"
        Me.PR_CASH.ReadOnly = True
        Me.PR_CASH.Width = 110
        '
        'cntMnuGrid
        '
        Me.cntMnuGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAdd, Me.mnuAddOtherBank, Me.mnuEdit, Me.mnuRemove, Me.ToolStripSeparator1, Me.mnuSum, Me.mnuRemoveAll})
        Me.cntMnuGrid.Name = "cntMnuGrid"
        Me.cntMnuGrid.Size = New System.Drawing.Size(155, 142)
        '
        'mnuAdd
        '
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(154, 22)
        Me.mnuAdd.Text = "Добавить"
        '
        'mnuAddOtherBank
        '
        Me.mnuAddOtherBank.Name = "mnuAddOtherBank"
        Me.mnuAddOtherBank.Size = New System.Drawing.Size(154, 22)
        Me.mnuAddOtherBank.Text = "Добавить"
        '
        'mnuEdit
        '
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(154, 22)
        Me.mnuEdit.Text = "Редактировать"
        '
        'mnuRemove
        '
        Me.mnuRemove.Name = "mnuRemove"
        Me.mnuRemove.Size = New System.Drawing.Size(154, 22)
        Me.mnuRemove.Text = "Удалить"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(151, 6)
        '
        'mnuSum
        '
        Me.mnuSum.Name = "mnuSum"
        Me.mnuSum.Size = New System.Drawing.Size(154, 22)
        Me.mnuSum.Text = "Сумма"
        '
        'mnuRemoveAll
        '
        Me.mnuRemoveAll.Name = "mnuRemoveAll"
        Me.mnuRemoveAll.Size = New System.Drawing.Size(154, 22)
        Me.mnuRemoveAll.Text = "Удалить"
        '
        'tabRIII_I
        '
        Me.tabRIII_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRIII_I.Controls.Add(Me.btnDelAllPD)
        Me.tabRIII_I.Controls.Add(Me.btnSumPD)
        Me.tabRIII_I.Controls.Add(Me.btnEditPD)
        Me.tabRIII_I.Controls.Add(Me.btnRemovePD)
        Me.tabRIII_I.Controls.Add(Me.btnAddPD)
        Me.tabRIII_I.Controls.Add(Me.gridPD)
        Me.tabRIII_I.Location = New System.Drawing.Point(4, 193)
        Me.tabRIII_I.Name = "tabRIII_I"
        Me.tabRIII_I.Size = New System.Drawing.Size(840, 270)
        Me.tabRIII_I.TabIndex = 8
        Me.tabRIII_I.Text = "Подраздел III.I"
        '
        'btnDelAllPD
        '
        Me.btnDelAllPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllPD.Enabled = False
        Me.btnDelAllPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllPD.Image = CType(resources.GetObject("btnDelAllPD.Image"), System.Drawing.Image)
        Me.btnDelAllPD.Location = New System.Drawing.Point(801, 131)
        Me.btnDelAllPD.Name = "btnDelAllPD"
        Me.btnDelAllPD.Size = New System.Drawing.Size(32, 23)
        Me.btnDelAllPD.TabIndex = 54
        Me.btnDelAllPD.UseVisualStyleBackColor = True
        '
        'btnSumPD
        '
        Me.btnSumPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSumPD.Enabled = False
        Me.btnSumPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumPD.Image = CType(resources.GetObject("btnSumPD.Image"), System.Drawing.Image)
        Me.btnSumPD.Location = New System.Drawing.Point(801, 102)
        Me.btnSumPD.Name = "btnSumPD"
        Me.btnSumPD.Size = New System.Drawing.Size(32, 23)
        Me.btnSumPD.TabIndex = 53
        Me.btnSumPD.UseVisualStyleBackColor = True
        '
        'btnEditPD
        '
        Me.btnEditPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPD.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPD.Enabled = False
        Me.btnEditPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPD.Image = Global.ELSANOR.My.Resources.Resources.img_Edit_16x16
        Me.btnEditPD.Location = New System.Drawing.Point(801, 32)
        Me.btnEditPD.Name = "btnEditPD"
        Me.btnEditPD.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPD.TabIndex = 51
        Me.btnEditPD.UseVisualStyleBackColor = False
        '
        'btnRemovePD
        '
        Me.btnRemovePD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemovePD.Enabled = False
        Me.btnRemovePD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePD.Image = Global.ELSANOR.My.Resources.Resources.img_Delete_16x16
        Me.btnRemovePD.Location = New System.Drawing.Point(801, 61)
        Me.btnRemovePD.Name = "btnRemovePD"
        Me.btnRemovePD.Size = New System.Drawing.Size(32, 23)
        Me.btnRemovePD.TabIndex = 52
        Me.btnRemovePD.UseVisualStyleBackColor = True
        '
        'btnAddPD
        '
        Me.btnAddPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPD.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPD.Image = Global.ELSANOR.My.Resources.Resources.img_Add_16x16
        Me.btnAddPD.Location = New System.Drawing.Point(801, 3)
        Me.btnAddPD.Name = "btnAddPD"
        Me.btnAddPD.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPD.TabIndex = 50
        Me.btnAddPD.UseVisualStyleBackColor = False
        '
        'gridPD
        '
        Me.gridPD.AllowUserToAddRows = False
        Me.gridPD.AllowUserToChooseRows = True
        Me.gridPD.AllowUserToDeleteRows = False
        Me.gridPD.AllowUserToOrderColumns = True
        Me.gridPD.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.LightGray
        Me.gridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.gridPD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.gridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_TYPE, Me.PD_ID, Me.N_GTD, Me.D_DOC, Me.KODD, Me.SPR_CONFIRM_VBK_VALP, Me.SPR_CONFIRM_VBK_SUMP, Me.SPR_CONFIRM_SUMP_OZHID, Me.SPR_CONFIRM_VBK_VALK, Me.SPR_CONFIRM_VBK_SUMK, Me.SPR_CONFIRM_SUMK_OZHID, Me.PRIZ_POST, Me.SPR_CONFIRM_VBK_D_OZHID, Me.SPR_CONFIRM_VBK_KOR, Me.SPR_CONFIRM_VBK_N_KOR, Me.SPR_CONFIRM_VBK_KODS, Me.PRIM_VBK, Me.VEKSEL, Me.SPR_CONFIRM_VBK_REGNB, Me.PR_NOT_CALC, Me.PR_NOT_SALDO, Me.PR_911, Me.PR_134, Me.PR_N_RAZDEL_VBK, Me.PRIM_VBK_GR12, Me.SPR_CONFIRM_VBK_DIRECTION, Me.SPR_CONFIRM_VBK_DKOR, Me.III_I_U_ISB_ID})
        Me.gridPD.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPD.DefaultCellStyle = DataGridViewCellStyle23
        Me.gridPD.Legend = Nothing
        Me.gridPD.Location = New System.Drawing.Point(3, 3)
        Me.gridPD.Name = "gridPD"
        Me.gridPD.ReadOnly = True
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.gridPD.RowHeadersWidth = 35
        Me.gridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPD.RowsDefaultCellStyle = DataGridViewCellStyle25
        Me.gridPD.RowsNumbering = True
        Me.gridPD.RowTemplate.Height = 19
        Me.gridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPD.Size = New System.Drawing.Size(792, 262)
        Me.gridPD.TabIndex = 1
        '
        'PD_TYPE
        '
        Me.PD_TYPE.AllowUserToSee = False
        Me.PD_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_TYPE.DataPropertyName = "PD_TYPE"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_TYPE.DefaultCellStyle = DataGridViewCellStyle26
        Me.PD_TYPE.HeaderText = "PD_TYPE"
        Me.PD_TYPE.IsPrimaryKey = True
        Me.PD_TYPE.Name = "PD_TYPE"
        Me.PD_TYPE.ReadOnly = True
        Me.PD_TYPE.Visible = False
        '
        'PD_ID
        '
        Me.PD_ID.AllowUserToSee = False
        Me.PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle27
        Me.PD_ID.HeaderText = "PD_ID"
        Me.PD_ID.IsPrimaryKey = True
        Me.PD_ID.Name = "PD_ID"
        Me.PD_ID.ReadOnly = True
        Me.PD_ID.Visible = False
        '
        'N_GTD
        '
        Me.N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle28
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 130
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Format = "dd.MM.yyyy"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle29
        Me.D_DOC.HeaderText = "Дата ПД"
        Me.D_DOC.Name = "D_DOC"
        Me.D_DOC.ReadOnly = True
        Me.D_DOC.Width = 78
        '
        'KODD
        '
        Me.KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle30
        Me.KODD.HeaderText = "Код вида ПД"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 60
        '
        'SPR_CONFIRM_VBK_VALP
        '
        Me.SPR_CONFIRM_VBK_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALP.DefaultCellStyle = DataGridViewCellStyle31
        Me.SPR_CONFIRM_VBK_VALP.HeaderText = "Код валюты ПД"
        Me.SPR_CONFIRM_VBK_VALP.Name = "SPR_CONFIRM_VBK_VALP"
        Me.SPR_CONFIRM_VBK_VALP.ReadOnly = True
        Me.SPR_CONFIRM_VBK_VALP.Width = 98
        '
        'SPR_CONFIRM_VBK_SUMP
        '
        Me.SPR_CONFIRM_VBK_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM_VBK_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SPR_CONFIRM_VBK_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle32.Format = "N2"
        Me.SPR_CONFIRM_VBK_SUMP.DefaultCellStyle = DataGridViewCellStyle32
        Me.SPR_CONFIRM_VBK_SUMP.HeaderText = "Сумма ПД в валюте ПД"
        Me.SPR_CONFIRM_VBK_SUMP.Name = "SPR_CONFIRM_VBK_SUMP"
        Me.SPR_CONFIRM_VBK_SUMP.ReadOnly = True
        '
        'SPR_CONFIRM_SUMP_OZHID
        '
        Me.SPR_CONFIRM_SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_SUMP_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SPR_CONFIRM_SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "N2"
        Me.SPR_CONFIRM_SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle33
        Me.SPR_CONFIRM_SUMP_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте ПД"
        Me.SPR_CONFIRM_SUMP_OZHID.Name = "SPR_CONFIRM_SUMP_OZHID"
        Me.SPR_CONFIRM_SUMP_OZHID.ReadOnly = True
        Me.SPR_CONFIRM_SUMP_OZHID.Width = 134
        '
        'SPR_CONFIRM_VBK_VALK
        '
        Me.SPR_CONFIRM_VBK_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALK.DefaultCellStyle = DataGridViewCellStyle34
        Me.SPR_CONFIRM_VBK_VALK.HeaderText = "Код валюты контракта"
        Me.SPR_CONFIRM_VBK_VALK.Name = "SPR_CONFIRM_VBK_VALK"
        Me.SPR_CONFIRM_VBK_VALK.ReadOnly = True
        Me.SPR_CONFIRM_VBK_VALK.Width = 98
        '
        'SPR_CONFIRM_VBK_SUMK
        '
        Me.SPR_CONFIRM_VBK_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM_VBK_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SPR_CONFIRM_VBK_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle35.Format = "N2"
        Me.SPR_CONFIRM_VBK_SUMK.DefaultCellStyle = DataGridViewCellStyle35
        Me.SPR_CONFIRM_VBK_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.SPR_CONFIRM_VBK_SUMK.Name = "SPR_CONFIRM_VBK_SUMK"
        Me.SPR_CONFIRM_VBK_SUMK.ReadOnly = True
        '
        'SPR_CONFIRM_SUMK_OZHID
        '
        Me.SPR_CONFIRM_SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_SUMK_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.SPR_CONFIRM_SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "N2"
        Me.SPR_CONFIRM_SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle36
        Me.SPR_CONFIRM_SUMK_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте контракта"
        Me.SPR_CONFIRM_SUMK_OZHID.Name = "SPR_CONFIRM_SUMK_OZHID"
        Me.SPR_CONFIRM_SUMK_OZHID.ReadOnly = True
        Me.SPR_CONFIRM_SUMK_OZHID.Width = 165
        '
        'PRIZ_POST
        '
        Me.PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle37
        Me.PRIZ_POST.HeaderText = "Признак поставки"
        Me.PRIZ_POST.Name = "PRIZ_POST"
        Me.PRIZ_POST.ReadOnly = True
        Me.PRIZ_POST.Width = 130
        '
        'SPR_CONFIRM_VBK_D_OZHID
        '
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.SPR_CONFIRM_VBK_D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        DataGridViewCellStyle38.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_D_OZHID.DefaultCellStyle = DataGridViewCellStyle38
        Me.SPR_CONFIRM_VBK_D_OZHID.HeaderText = "Ожидаемый срок"
        Me.SPR_CONFIRM_VBK_D_OZHID.Name = "SPR_CONFIRM_VBK_D_OZHID"
        Me.SPR_CONFIRM_VBK_D_OZHID.ReadOnly = True
        Me.SPR_CONFIRM_VBK_D_OZHID.Width = 123
        '
        'SPR_CONFIRM_VBK_KOR
        '
        Me.SPR_CONFIRM_VBK_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KOR.DefaultCellStyle = DataGridViewCellStyle39
        Me.SPR_CONFIRM_VBK_KOR.HeaderText = "Признак изменения записи"
        Me.SPR_CONFIRM_VBK_KOR.Name = "SPR_CONFIRM_VBK_KOR"
        Me.SPR_CONFIRM_VBK_KOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_KOR.Width = 142
        '
        'SPR_CONFIRM_VBK_N_KOR
        '
        Me.SPR_CONFIRM_VBK_N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_N_KOR.DefaultCellStyle = DataGridViewCellStyle40
        Me.SPR_CONFIRM_VBK_N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.SPR_CONFIRM_VBK_N_KOR.Name = "SPR_CONFIRM_VBK_N_KOR"
        Me.SPR_CONFIRM_VBK_N_KOR.ReadOnly = True
        '
        'SPR_CONFIRM_VBK_KODS
        '
        Me.SPR_CONFIRM_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle41
        Me.SPR_CONFIRM_VBK_KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.SPR_CONFIRM_VBK_KODS.Name = "SPR_CONFIRM_VBK_KODS"
        Me.SPR_CONFIRM_VBK_KODS.ReadOnly = True
        Me.SPR_CONFIRM_VBK_KODS.Width = 197
        '
        'PRIM_VBK
        '
        Me.PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle42
        Me.PRIM_VBK.HeaderText = "Иная дополнительная информация (примечание)"
        Me.PRIM_VBK.Name = "PRIM_VBK"
        Me.PRIM_VBK.ReadOnly = True
        Me.PRIM_VBK.Width = 105
        '
        'VEKSEL
        '
        Me.VEKSEL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VEKSEL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VEKSEL.DataPropertyName = "VEKSEL"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VEKSEL.DefaultCellStyle = DataGridViewCellStyle43
        Me.VEKSEL.HeaderText = "Информация о векселе"
        Me.VEKSEL.Name = "VEKSEL"
        Me.VEKSEL.ReadOnly = True
        Me.VEKSEL.Width = 105
        '
        'SPR_CONFIRM_VBK_REGNB
        '
        Me.SPR_CONFIRM_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle44
        Me.SPR_CONFIRM_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.SPR_CONFIRM_VBK_REGNB.Name = "SPR_CONFIRM_VBK_REGNB"
        Me.SPR_CONFIRM_VBK_REGNB.ReadOnly = True
        Me.SPR_CONFIRM_VBK_REGNB.Width = 180
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle45
        Me.PR_NOT_CALC.HeaderText = "Не учитывать в расчёте сальдо"
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Width = 164
        '
        'PR_NOT_SALDO
        '
        Me.PR_NOT_SALDO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_SALDO.DataPropertyName = "PR_NOT_SALDO"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle46
        Me.PR_NOT_SALDO.HeaderText = "Не использовать в расчёте сальдо, но показывать в ВБК"
        Me.PR_NOT_SALDO.Name = "PR_NOT_SALDO"
        Me.PR_NOT_SALDO.ReadOnly = True
        Me.PR_NOT_SALDO.Width = 191
        '
        'PR_911
        '
        Me.PR_911.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_911.DataPropertyName = "PR_911"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_911.DefaultCellStyle = DataGridViewCellStyle47
        Me.PR_911.HeaderText = "Оформление на основании 181-И пункта 8.1.1"
        Me.PR_911.Name = "PR_911"
        Me.PR_911.ReadOnly = True
        Me.PR_911.Width = 161
        '
        'PR_134
        '
        Me.PR_134.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_134.DataPropertyName = "PR_134"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_134.DefaultCellStyle = DataGridViewCellStyle48
        Me.PR_134.HeaderText = "Оформление на основании 181-И пункта 11.3"
        Me.PR_134.Name = "PR_134"
        Me.PR_134.ReadOnly = True
        Me.PR_134.Width = 161
        '
        'PR_N_RAZDEL_VBK
        '
        Me.PR_N_RAZDEL_VBK.AllowUserToSee = False
        Me.PR_N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_N_RAZDEL_VBK.DataPropertyName = "PR_N_RAZDEL_VBK"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle49
        Me.PR_N_RAZDEL_VBK.HeaderText = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.Name = "PR_N_RAZDEL_VBK"
        Me.PR_N_RAZDEL_VBK.ReadOnly = True
        Me.PR_N_RAZDEL_VBK.Visible = False
        '
        'PRIM_VBK_GR12
        '
        Me.PRIM_VBK_GR12.AllowUserToSee = False
        Me.PRIM_VBK_GR12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_VBK_GR12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK_GR12.DataPropertyName = "PRIM_VBK_GR12"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIM_VBK_GR12.DefaultCellStyle = DataGridViewCellStyle50
        Me.PRIM_VBK_GR12.HeaderText = "PRIM_VBK_GR12"
        Me.PRIM_VBK_GR12.Name = "PRIM_VBK_GR12"
        Me.PRIM_VBK_GR12.ReadOnly = True
        Me.PRIM_VBK_GR12.Visible = False
        '
        'SPR_CONFIRM_VBK_DIRECTION
        '
        Me.SPR_CONFIRM_VBK_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DIRECTION.DefaultCellStyle = DataGridViewCellStyle51
        Me.SPR_CONFIRM_VBK_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.SPR_CONFIRM_VBK_DIRECTION.Name = "SPR_CONFIRM_VBK_DIRECTION"
        Me.SPR_CONFIRM_VBK_DIRECTION.ReadOnly = True
        Me.SPR_CONFIRM_VBK_DIRECTION.Visible = False
        Me.SPR_CONFIRM_VBK_DIRECTION.Width = 126
        '
        'SPR_CONFIRM_VBK_DKOR
        '
        Me.SPR_CONFIRM_VBK_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.SPR_CONFIRM_VBK_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy"
        DataGridViewCellStyle52.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_DKOR.DefaultCellStyle = DataGridViewCellStyle52
        Me.SPR_CONFIRM_VBK_DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.SPR_CONFIRM_VBK_DKOR.Name = "SPR_CONFIRM_VBK_DKOR"
        Me.SPR_CONFIRM_VBK_DKOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_DKOR.Visible = False
        Me.SPR_CONFIRM_VBK_DKOR.Width = 176
        '
        'III_I_U_ISB_ID
        '
        Me.III_I_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.III_I_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.III_I_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.III_I_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle53
        Me.III_I_U_ISB_ID.HeaderText = "Уникальный идентификатор ПД"
        Me.III_I_U_ISB_ID.Name = "III_I_U_ISB_ID"
        Me.III_I_U_ISB_ID.ReadOnly = True
        Me.III_I_U_ISB_ID.Visible = False
        Me.III_I_U_ISB_ID.Width = 260
        '
        'tabRIII_II
        '
        Me.tabRIII_II.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRIII_II.Controls.Add(Me.btnDelAll_PD_Dop)
        Me.tabRIII_II.Controls.Add(Me.btnSumPD_Dop)
        Me.tabRIII_II.Controls.Add(Me.btnEditPD_Dop)
        Me.tabRIII_II.Controls.Add(Me.btnRemovePD_Dop)
        Me.tabRIII_II.Controls.Add(Me.gridPD_Dop)
        Me.tabRIII_II.Location = New System.Drawing.Point(4, 193)
        Me.tabRIII_II.Name = "tabRIII_II"
        Me.tabRIII_II.Size = New System.Drawing.Size(840, 270)
        Me.tabRIII_II.TabIndex = 15
        Me.tabRIII_II.Text = "Подраздел III.II"
        '
        'btnDelAll_PD_Dop
        '
        Me.btnDelAll_PD_Dop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAll_PD_Dop.Enabled = False
        Me.btnDelAll_PD_Dop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAll_PD_Dop.Image = CType(resources.GetObject("btnDelAll_PD_Dop.Image"), System.Drawing.Image)
        Me.btnDelAll_PD_Dop.Location = New System.Drawing.Point(801, 102)
        Me.btnDelAll_PD_Dop.Name = "btnDelAll_PD_Dop"
        Me.btnDelAll_PD_Dop.Size = New System.Drawing.Size(32, 23)
        Me.btnDelAll_PD_Dop.TabIndex = 58
        Me.btnDelAll_PD_Dop.UseVisualStyleBackColor = True
        '
        'btnSumPD_Dop
        '
        Me.btnSumPD_Dop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSumPD_Dop.Enabled = False
        Me.btnSumPD_Dop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumPD_Dop.Image = CType(resources.GetObject("btnSumPD_Dop.Image"), System.Drawing.Image)
        Me.btnSumPD_Dop.Location = New System.Drawing.Point(801, 73)
        Me.btnSumPD_Dop.Name = "btnSumPD_Dop"
        Me.btnSumPD_Dop.Size = New System.Drawing.Size(32, 23)
        Me.btnSumPD_Dop.TabIndex = 57
        Me.btnSumPD_Dop.UseVisualStyleBackColor = True
        '
        'btnEditPD_Dop
        '
        Me.btnEditPD_Dop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPD_Dop.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPD_Dop.Enabled = False
        Me.btnEditPD_Dop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPD_Dop.Image = Global.ELSANOR.My.Resources.Resources.img_Edit_16x16
        Me.btnEditPD_Dop.Location = New System.Drawing.Point(801, 3)
        Me.btnEditPD_Dop.Name = "btnEditPD_Dop"
        Me.btnEditPD_Dop.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPD_Dop.TabIndex = 55
        Me.btnEditPD_Dop.UseVisualStyleBackColor = False
        '
        'btnRemovePD_Dop
        '
        Me.btnRemovePD_Dop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemovePD_Dop.Enabled = False
        Me.btnRemovePD_Dop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePD_Dop.Image = Global.ELSANOR.My.Resources.Resources.img_Delete_16x16
        Me.btnRemovePD_Dop.Location = New System.Drawing.Point(801, 32)
        Me.btnRemovePD_Dop.Name = "btnRemovePD_Dop"
        Me.btnRemovePD_Dop.Size = New System.Drawing.Size(32, 23)
        Me.btnRemovePD_Dop.TabIndex = 56
        Me.btnRemovePD_Dop.UseVisualStyleBackColor = True
        '
        'gridPD_Dop
        '
        Me.gridPD_Dop.AllowUserToAddRows = False
        Me.gridPD_Dop.AllowUserToChooseRows = True
        Me.gridPD_Dop.AllowUserToDeleteRows = False
        Me.gridPD_Dop.AllowUserToOrderColumns = True
        Me.gridPD_Dop.AllowUserToResizeRows = False
        DataGridViewCellStyle54.BackColor = System.Drawing.Color.LightGray
        Me.gridPD_Dop.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle54
        Me.gridPD_Dop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPD_Dop.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD_Dop.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle55
        Me.gridPD_Dop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPD_Dop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.II_PD_TYPE, Me.II_PD_ID, Me.II_N_GTD, Me.II_D_DOC, Me.II_KODD, Me.II_VALP, Me.II_SUMP, Me.II_SUMP_OZHID, Me.II_VALK, Me.II_SUMK, Me.II_SUMK_OZHID, Me.II_PRIZ_POST, Me.II_D_OZHID, Me.II_KOR, Me.II_N_KOR, Me.II_KODS, Me.II_PRIM_VBK, Me.II_REGNB, Me.II_PR_NOT_CALC, Me.II_PR_NOT_SALDO, Me.II_PR_911, Me.II_PR_134, Me.II_PR_N_RAZDEL_VBK, Me.II_PRIM_VBK_GR12, Me.II_DIRECTION, Me.II_DKOR, Me.III_II_U_ISB_ID})
        Me.gridPD_Dop.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle56.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle56.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle56.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle56.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle56.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle56.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPD_Dop.DefaultCellStyle = DataGridViewCellStyle56
        Me.gridPD_Dop.Legend = Nothing
        Me.gridPD_Dop.Location = New System.Drawing.Point(3, 3)
        Me.gridPD_Dop.Name = "gridPD_Dop"
        Me.gridPD_Dop.ReadOnly = True
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle57.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle57.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle57.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle57.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle57.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD_Dop.RowHeadersDefaultCellStyle = DataGridViewCellStyle57
        Me.gridPD_Dop.RowHeadersWidth = 35
        Me.gridPD_Dop.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle58.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPD_Dop.RowsDefaultCellStyle = DataGridViewCellStyle58
        Me.gridPD_Dop.RowsNumbering = True
        Me.gridPD_Dop.RowTemplate.Height = 19
        Me.gridPD_Dop.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPD_Dop.Size = New System.Drawing.Size(792, 262)
        Me.gridPD_Dop.TabIndex = 53
        '
        'II_PD_TYPE
        '
        Me.II_PD_TYPE.AllowUserToSee = False
        Me.II_PD_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PD_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PD_TYPE.DataPropertyName = "PD_TYPE"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PD_TYPE.DefaultCellStyle = DataGridViewCellStyle59
        Me.II_PD_TYPE.HeaderText = "PD_TYPE"
        Me.II_PD_TYPE.IsPrimaryKey = True
        Me.II_PD_TYPE.Name = "II_PD_TYPE"
        Me.II_PD_TYPE.ReadOnly = True
        Me.II_PD_TYPE.Visible = False
        '
        'II_PD_ID
        '
        Me.II_PD_ID.AllowUserToSee = False
        Me.II_PD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.II_PD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PD_ID.DataPropertyName = "PD_ID"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.II_PD_ID.DefaultCellStyle = DataGridViewCellStyle60
        Me.II_PD_ID.HeaderText = "PD_ID"
        Me.II_PD_ID.IsPrimaryKey = True
        Me.II_PD_ID.Name = "II_PD_ID"
        Me.II_PD_ID.ReadOnly = True
        Me.II_PD_ID.Visible = False
        '
        'II_N_GTD
        '
        Me.II_N_GTD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.II_N_GTD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_N_GTD.DataPropertyName = "N_GTD"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.II_N_GTD.DefaultCellStyle = DataGridViewCellStyle61
        Me.II_N_GTD.HeaderText = "Номер ПД"
        Me.II_N_GTD.Name = "II_N_GTD"
        Me.II_N_GTD.ReadOnly = True
        Me.II_N_GTD.Width = 130
        '
        'II_D_DOC
        '
        Me.II_D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.II_D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle62.Format = "dd.MM.yyyy"
        DataGridViewCellStyle62.NullValue = Nothing
        Me.II_D_DOC.DefaultCellStyle = DataGridViewCellStyle62
        Me.II_D_DOC.HeaderText = "Дата ПД"
        Me.II_D_DOC.Name = "II_D_DOC"
        Me.II_D_DOC.ReadOnly = True
        Me.II_D_DOC.Width = 78
        '
        'II_KODD
        '
        Me.II_KODD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KODD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_KODD.DataPropertyName = "KODD"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KODD.DefaultCellStyle = DataGridViewCellStyle63
        Me.II_KODD.HeaderText = "Код вида ПД"
        Me.II_KODD.Name = "II_KODD"
        Me.II_KODD.ReadOnly = True
        Me.II_KODD.Width = 60
        '
        'II_VALP
        '
        Me.II_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_VALP.DefaultCellStyle = DataGridViewCellStyle64
        Me.II_VALP.HeaderText = "Код валюты ПД"
        Me.II_VALP.Name = "II_VALP"
        Me.II_VALP.ReadOnly = True
        Me.II_VALP.Width = 98
        '
        'II_SUMP
        '
        Me.II_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.II_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle65.Format = "N2"
        Me.II_SUMP.DefaultCellStyle = DataGridViewCellStyle65
        Me.II_SUMP.HeaderText = "Сумма ПД в валюте ПД"
        Me.II_SUMP.Name = "II_SUMP"
        Me.II_SUMP.ReadOnly = True
        '
        'II_SUMP_OZHID
        '
        Me.II_SUMP_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_SUMP_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUMP_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.II_SUMP_OZHID.DataPropertyName = "SUMP_OZHID"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle66.Format = "N2"
        Me.II_SUMP_OZHID.DefaultCellStyle = DataGridViewCellStyle66
        Me.II_SUMP_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте ПД"
        Me.II_SUMP_OZHID.Name = "II_SUMP_OZHID"
        Me.II_SUMP_OZHID.ReadOnly = True
        Me.II_SUMP_OZHID.Width = 134
        '
        'II_VALK
        '
        Me.II_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_VALK.DefaultCellStyle = DataGridViewCellStyle67
    End Sub

End Class
