Partial Class FrmUK_Credit
      Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUK_Credit))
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
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle84 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle98 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle99 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle104 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle57.Format = "N2"
        SUMP.DefaultCellStyle = DataGridViewCellStyle57
        SUMP.HeaderText = "Сумма платежа в валюте платежа"
        SUMP.Name = "SUMP"
        SUMP.ReadOnly = True
        SUMP.Width = 125
        VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        VALK.DefaultCellStyle = DataGridViewCellStyle58
        VALK.HeaderText = "Код валюты контракта"
        VALK.Name = "VALK"
        VALK.ReadOnly = True
        VALK.Width = 98
        SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatNumber
        SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle59.Format = "N2"
        SUMK.DefaultCellStyle = DataGridViewCellStyle59
        SUMK.HeaderText = "Сумма платежа в валюте контракта"
        SUMK.Name = "SUMK"
        SUMK.ReadOnly = True
        SUMK.Width = 125
        OPLATA_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        OPLATA_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        OPLATA_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        OPLATA_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle60
        OPLATA_VBK_KODS.HeaderText = "Код страны банка получателя (отправителя) платежа"
        OPLATA_VBK_KODS.Name = "OPLATA_VBK_KODS"
        OPLATA_VBK_KODS.ReadOnly = True
        OPLATA_VBK_KODS.Width = 170
        KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KOR.DefaultCellStyle = DataGridViewCellStyle61
        KOR.HeaderText = "Признак изменения записи"
        KOR.Name = "KOR"
        KOR.ReadOnly = True
        KOR.Width = 142
        N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        N_KOR.DefaultCellStyle = DataGridViewCellStyle62
        N_KOR.HeaderText = "Порядковый номер корректировки"
        N_KOR.Name = "N_KOR"
        N_KOR.ReadOnly = True
        KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle63
        KODS_IN_BANK.HeaderText = "Код страны банка-нерезидента"
        KODS_IN_BANK.Name = "KODS_IN_BANK"
        KODS_IN_BANK.ReadOnly = True
        KODS_IN_BANK.Width = 170
        PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle64
        PR_PRED_DOC.HeaderText = "Признак представления документов"
        PR_PRED_DOC.Name = "PR_PRED_DOC"
        PR_PRED_DOC.ReadOnly = True
        OPL_PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        OPL_PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        OPL_PRIM.DataPropertyName = "PRIM"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        OPL_PRIM.DefaultCellStyle = DataGridViewCellStyle65
        OPL_PRIM.HeaderText = "Примечание"
        OPL_PRIM.Name = "OPL_PRIM"
        OPL_PRIM.ReadOnly = True
        OPL_PRIM.Width = 105
        KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        KOD_VAL.DefaultCellStyle = DataGridViewCellStyle66
        KOD_VAL.HeaderText = "Код валюты корреспондентского счета"
        KOD_VAL.Name = "KOD_VAL"
        KOD_VAL.ReadOnly = True
        KOD_VAL.Width = 167
        OPLATA_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        OPLATA_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        OPLATA_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        OPLATA_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle67
        OPLATA_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        OPLATA_VBK_REGNB.Name = "OPLATA_VBK_REGNB"
        OPLATA_VBK_REGNB.ReadOnly = True
        OPLATA_VBK_REGNB.Width = 180
        TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        TYPE.DataPropertyName = "TYPE_35010_35020"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        TYPE.DefaultCellStyle = DataGridViewCellStyle68
        TYPE.HeaderText = "Детализация кодов 35010 и 35020"
        TYPE.Name = "TYPE"
        TYPE.ReadOnly = True
        TYPE.Visible = False
        TYPE.Width = 111
        TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        TYPE_99010.DataPropertyName = "TYPE_99010"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        TYPE_99010.DefaultCellStyle = DataGridViewCellStyle69
        TYPE_99010.HeaderText = "Детализация кода 99010"
        TYPE_99010.Name = "TYPE_99010"
        TYPE_99010.ReadOnly = True
        TYPE_99010.Visible = False
        TYPE_99010.Width = 134
        DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatDate
        DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle70.Format = "dd.MM.yyyy"
        DataGridViewCellStyle70.NullValue = Nothing
        DKOR.DefaultCellStyle = DataGridViewCellStyle70
        DKOR.HeaderText = "Дата создания или последней корректировки записи"
        DKOR.Name = "DKOR"
        DKOR.ReadOnly = True
        DKOR.Visible = False
        DKOR.Width = 138
        D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatDate
        D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle71.Format = "dd.MM.yyyy"
        D_AVANS.DefaultCellStyle = DataGridViewCellStyle71
        D_AVANS.HeaderText = "Срок возврата аванса"
        D_AVANS.Name = "D_AVANS"
        D_AVANS.ReadOnly = True
        D_AVANS.Visible = False
        OPL_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        OPL_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        OPL_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        OPL_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle72
        OPL_U_ISB_ID.HeaderText = "Уникальный идентификатор платежа"
        OPL_U_ISB_ID.Name = "OPL_U_ISB_ID"
        OPL_U_ISB_ID.ReadOnly = True
        OPL_U_ISB_ID.Visible = False
        OPL_U_ISB_ID.Width = 260
        PR_CASH.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        PR_CASH.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        PR_CASH.DataPropertyName = "PR_CASH"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        PR_CASH.DefaultCellStyle = DataGridViewCellStyle73
        PR_CASH.HeaderText = "Проведение расчётов с нерезидентами в наличной форме"
        PR_CASH.Name = "PR_CASH"
        PR_CASH.ReadOnly = True
        PR_CASH.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        PR_CASH.Width = 110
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
        'tabPDInfo
        '
        Me.tabPDInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPDInfo.Controls.Add(Me.btnDelAllPD)
        Me.tabPDInfo.Controls.Add(Me.btnSumPD)
        Me.tabPDInfo.Controls.Add(Me.btnEditPD)
        Me.tabPDInfo.Controls.Add(Me.btnRemovePD)
        Me.tabPDInfo.Controls.Add(Me.btnAddPD)
        Me.tabPDInfo.Controls.Add(Me.gridPD)
        Me.tabPDInfo.Location = New System.Drawing.Point(4, 217)
        Me.tabPDInfo.Name = "tabPDInfo"
        Me.tabPDInfo.Size = New System.Drawing.Size(840, 277)
        Me.tabPDInfo.TabIndex = 8
        Me.tabPDInfo.Text = "Сведения об исполнении обязательств по основному долгу по иным основаниям"
        '
        'btnDelAllPD
        '
        Me.btnDelAllPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllPD.Enabled = False
        Me.btnDelAllPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllPD.Image = CType(resources.GetObject("btnDelAllPD.Image"), System.Drawing.Image)
        Me.btnDelAllPD.Location = New System.Drawing.Point(803, 131)
        Me.btnDelAllPD.Name = "btnDelAllPD"
        Me.btnDelAllPD.Size = New System.Drawing.Size(32, 23)
        Me.btnDelAllPD.TabIndex = 56
        Me.btnDelAllPD.UseVisualStyleBackColor = True
        '
        'btnSumPD
        '
        Me.btnSumPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSumPD.Enabled = False
        Me.btnSumPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumPD.Image = CType(resources.GetObject("btnSumPD.Image"), System.Drawing.Image)
        Me.btnSumPD.Location = New System.Drawing.Point(803, 102)
        Me.btnSumPD.Name = "btnSumPD"
        Me.btnSumPD.Size = New System.Drawing.Size(32, 23)
        Me.btnSumPD.TabIndex = 55
        Me.btnSumPD.UseVisualStyleBackColor = True
        '
        'btnEditPD
        '
        Me.btnEditPD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPD.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPD.Enabled = False
        Me.btnEditPD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPD.Image = Global.ELSANOR.My.Resources.Resources.img_Edit_16x16
        Me.btnEditPD.Location = New System.Drawing.Point(803, 32)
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
        Me.btnRemovePD.Location = New System.Drawing.Point(803, 61)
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
        Me.btnAddPD.Location = New System.Drawing.Point(803, 3)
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
        DataGridViewCellStyle74.BackColor = System.Drawing.Color.LightGray
        Me.gridPD.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle74
        Me.gridPD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPD.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle75.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle75.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle75.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPD.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle75
        Me.gridPD.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPD.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PD_TYPE, Me.PD_ID, Me.N_GTD, Me.D_DOC, Me.KODD, Me.PD_VALP, Me.PD_SUMP, Me.PD_VALK, Me.PD_SUMK, Me.PD_KOR, Me.PRIM_VBK, Me.VEKSEL, Me.PR_PROC_PLAT, Me.PR_NEVOZVR, Me.PD_REGNB, Me.PR_NOT_CALC, Me.PD_KODS, Me.PD_DKOR, Me.PD_DIRECTION, Me.PD_U_ISB_ID})
        Me.gridPD.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPD.DefaultCellStyle = DataGridViewCellStyle76
        Me.gridPD.Legend = Nothing
        Me.gridPD.Location = New System.Drawing.Point(3, 3)
        Me.gridPD.Name = "gridPD"
        Me.gridPD.ReadOnly = True
        Me.gridPD.RowHeadersWidth = 35
        Me.gridPD.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPD.RowsDefaultCellStyle = DataGridViewCellStyle77
        Me.gridPD.RowsNumbering = True
        Me.gridPD.RowTemplate.Height = 19
        Me.gridPD.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPD.Size = New System.Drawing.Size(794, 270)
        Me.gridPD.TabIndex = 1
        '
        'PD_TYPE
        '
        Me.PD_TYPE.AllowUserToSee = False
        Me.PD_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_TYPE.DataPropertyName = "PD_TYPE"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_TYPE.DefaultCellStyle = DataGridViewCellStyle78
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
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_ID.DefaultCellStyle = DataGridViewCellStyle79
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
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_GTD.DefaultCellStyle = DataGridViewCellStyle80
        Me.N_GTD.HeaderText = "Номер ПД"
        Me.N_GTD.Name = "N_GTD"
        Me.N_GTD.ReadOnly = True
        Me.N_GTD.Width = 110
        '
        'D_DOC
        '
        Me.D_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_DOC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatDate
        Me.D_DOC.DataPropertyName = "D_DOC"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle81.Format = "dd.MM.yyyy"
        DataGridViewCellStyle81.NullValue = Nothing
        Me.D_DOC.DefaultCellStyle = DataGridViewCellStyle81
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
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODD.DefaultCellStyle = DataGridViewCellStyle82
        Me.KODD.HeaderText = "Код вида ПД"
        Me.KODD.Name = "KODD"
        Me.KODD.ReadOnly = True
        Me.KODD.Width = 60
        '
        'PD_VALP
        '
        Me.PD_VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALP.DefaultCellStyle = DataGridViewCellStyle83
        Me.PD_VALP.HeaderText = "Код валюты ПД"
        Me.PD_VALP.Name = "PD_VALP"
        Me.PD_VALP.ReadOnly = True
        Me.PD_VALP.Width = 98
        '
        'PD_SUMP
        '
        Me.PD_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PD_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatNumber
        Me.PD_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle84.Format = "N2"
        Me.PD_SUMP.DefaultCellStyle = DataGridViewCellStyle84
        Me.PD_SUMP.HeaderText = "Сумма ПД в валюте ПД"
        Me.PD_SUMP.Name = "PD_SUMP"
        Me.PD_SUMP.ReadOnly = True
        '
        'PD_VALK
        '
        Me.PD_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_VALK.DefaultCellStyle = DataGridViewCellStyle85
        Me.PD_VALK.HeaderText = "Код валюты контракта"
        Me.PD_VALK.Name = "PD_VALK"
        Me.PD_VALK.ReadOnly = True
        Me.PD_VALK.Width = 98
        '
        'PD_SUMK
        '
        Me.PD_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PD_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatNumber
        Me.PD_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle86.Format = "N2"
        Me.PD_SUMK.DefaultCellStyle = DataGridViewCellStyle86
        Me.PD_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.PD_SUMK.Name = "PD_SUMK"
        Me.PD_SUMK.ReadOnly = True
        '
        'PD_KOR
        '
        Me.PD_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_KOR.DefaultCellStyle = DataGridViewCellStyle87
        Me.PD_KOR.HeaderText = "Признак изменения записи"
        Me.PD_KOR.Name = "PD_KOR"
        Me.PD_KOR.ReadOnly = True
        Me.PD_KOR.Width = 142
        '
        'PRIM_VBK
        '
        Me.PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle88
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
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VEKSEL.DefaultCellStyle = DataGridViewCellStyle89
        Me.VEKSEL.HeaderText = "Информация о векселе"
        Me.VEKSEL.Name = "VEKSEL"
        Me.VEKSEL.ReadOnly = True
        Me.VEKSEL.Width = 105
        '
        'PR_PROC_PLAT
        '
        Me.PR_PROC_PLAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PROC_PLAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PROC_PLAT.DataPropertyName = "PR_PROC_PLAT"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PROC_PLAT.DefaultCellStyle = DataGridViewCellStyle90
        Me.PR_PROC_PLAT.HeaderText = "Исполнение обязательств в счёт процентных платежей"
        Me.PR_PROC_PLAT.Name = "PR_PROC_PLAT"
        Me.PR_PROC_PLAT.ReadOnly = True
        Me.PR_PROC_PLAT.Width = 150
        '
        'PR_NEVOZVR
        '
        Me.PR_NEVOZVR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NEVOZVR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NEVOZVR.DataPropertyName = "PR_NEVOZVR"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NEVOZVR.DefaultCellStyle = DataGridViewCellStyle91
        Me.PR_NEVOZVR.HeaderText = "Признак невозврата"
        Me.PR_NEVOZVR.Name = "PR_NEVOZVR"
        Me.PR_NEVOZVR.ReadOnly = True
        '
        'PD_REGNB
        '
        Me.PD_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_REGNB.DefaultCellStyle = DataGridViewCellStyle92
        Me.PD_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.PD_REGNB.Name = "PD_REGNB"
        Me.PD_REGNB.ReadOnly = True
        Me.PD_REGNB.Width = 180
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle93
        Me.PR_NOT_CALC.HeaderText = "Не учитывать в расчёте задолженности"
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Width = 164
        '
        'PD_KODS
        '
        Me.PD_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_KODS.DefaultCellStyle = DataGridViewCellStyle94
        Me.PD_KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.PD_KODS.Name = "PD_KODS"
        Me.PD_KODS.ReadOnly = True
        Me.PD_KODS.Visible = False
        Me.PD_KODS.Width = 197
        '
        'PD_DKOR
        '
        Me.PD_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatDate
        Me.PD_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle95.Format = "dd.MM.yyyy"
        DataGridViewCellStyle95.NullValue = Nothing
        Me.PD_DKOR.DefaultCellStyle = DataGridViewCellStyle95
        Me.PD_DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.PD_DKOR.Name = "PD_DKOR"
        Me.PD_DKOR.ReadOnly = True
        Me.PD_DKOR.Visible = False
        Me.PD_DKOR.Width = 176
        '
        'PD_DIRECTION
        '
        Me.PD_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PD_DIRECTION.DefaultCellStyle = DataGridViewCellStyle96
        Me.PD_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.PD_DIRECTION.Name = "PD_DIRECTION"
        Me.PD_DIRECTION.ReadOnly = True
        Me.PD_DIRECTION.Visible = False
        Me.PD_DIRECTION.Width = 126
        '
        'PD_U_ISB_ID
        '
        Me.PD_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PD_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PD_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle97
        Me.PD_U_ISB_ID.HeaderText = "Уникальный идентификатор ПД"
        Me.PD_U_ISB_ID.Name = "PD_U_ISB_ID"
        Me.PD_U_ISB_ID.ReadOnly = True
        Me.PD_U_ISB_ID.Visible = False
        Me.PD_U_ISB_ID.Width = 260
        '
        'tabZadol
        '
        Me.tabZadol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabZadol.Controls.Add(Me.pnlZadolFormula)
        Me.tabZadol.Controls.Add(Me.gridZadol)
        Me.tabZadol.Location = New System.Drawing.Point(4, 217)
        Me.tabZadol.Name = "tabZadol"
        Me.tabZadol.Size = New System.Drawing.Size(840, 277)
        Me.tabZadol.TabIndex = 10
        Me.tabZadol.Text = "Расчет задолженности по основному долгу"
        '
        'pnlZadolFormula
        '
        Me.pnlZadolFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlZadolFormula.Controls.Add(Me.Label103)
        Me.pnlZadolFormula.Controls.Add(Me.Label102)
        Me.pnlZadolFormula.Controls.Add(Me.Label101)
        Me.pnlZadolFormula.Controls.Add(Me.Label100)
        Me.pnlZadolFormula.Controls.Add(Me.Label99)
        Me.pnlZadolFormula.Controls.Add(Me.Label98)
        Me.pnlZadolFormula.Controls.Add(Me.lbZadolFormula1)
        Me.pnlZadolFormula.Controls.Add(Me.lbZadolFormula)
        Me.pnlZadolFormula.Location = New System.Drawing.Point(-1, 161)
        Me.pnlZadolFormula.Name = "pnlZadolFormula"
        Me.pnlZadolFormula.Size = New System.Drawing.Size(835, 113)
        Me.pnlZadolFormula.TabIndex = 8
        '
        'Label103
        '
        Me.Label103.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(5, 93)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(462, 13)
        Me.Label103.TabIndex = 58
        Me.Label103.Text = "+ Сумма увеличения задолженности по основному долгу по иным основаниям"
        '
        'Label102
        '
        Me.Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(5, 80)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(463, 13)
        Me.Label102.TabIndex = 57
        Me.Label102.Text = "- Сумма уменьшения задолженности по основному долгу по иным основаниям"
        '
        'Label101
        '
        Me.Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label101.Location = New System.Drawing.Point(5, 67)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(545, 13)
        Me.Label101.TabIndex = 56
        Me.Label101.Text = "- Сумма денежных средств, переведенных (зачисленных) в счёт погашения основного д" & _
            "олга"
        '
        'Label100
        '
        Me.Label100.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label100.AutoSize = True
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(5, 54)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(470, 13)
        Me.Label100.TabIndex = 55
        Me.Label100.Text = "+ Сумма денежных средств, полученных (предоставленных) по кредиту (займу)"
        '
        'Label99
        '
        Me.Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(5, 41)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(766, 13)
        Me.Label99.TabIndex = 54
        Me.Label99.Text = "- Уменьшение (списание) текущей задолженности в ""старой"" валюте в случае изменени" & _
            "я кода валюты цены кредитного договора"
        '
        'Label98
        '
        Me.Label98.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(5, 28)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(826, 13)
        Me.Label98.TabIndex = 53
        Me.Label98.Text = "+ Увеличение (начисление) суммы начальной задолженности в ""новой"" валюте в случае " & _
            "изменения кода валюты цены кредитного договора"
        '
        'lbZadolFormula1
        '
        Me.lbZadolFormula1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbZadolFormula1.AutoSize = True
        Me.lbZadolFormula1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbZadolFormula1.Location = New System.Drawing.Point(18, 15)
        Me.lbZadolFormula1.Name = "lbZadolFormula1"
        Me.lbZadolFormula1.Size = New System.Drawing.Size(161, 13)
        Me.lbZadolFormula1.TabIndex = 52
        Me.lbZadolFormula1.Text = "Начальная задолженность"
        '
        'lbZadolFormula
        '
        Me.lbZadolFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbZadolFormula.AutoSize = True
        Me.lbZadolFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbZadolFormula.Location = New System.Drawing.Point(3, 3)
        Me.lbZadolFormula.Name = "lbZadolFormula"
        Me.lbZadolFormula.Size = New System.Drawing.Size(112, 13)
        Me.lbZadolFormula.TabIndex = 51
        Me.lbZadolFormula.Text = "Задолженность = "
        '
        'gridZadol
        '
        Me.gridZadol.AllowUserToAddRows = False
        Me.gridZadol.AllowUserToDeleteRows = False
        Me.gridZadol.AllowUserToOrderColumns = True
        Me.gridZadol.AllowUserToResizeRows = False
        DataGridViewCellStyle98.BackColor = System.Drawing.Color.LightGray
        Me.gridZadol.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle98
        Me.gridZadol.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZadol.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle99.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle99.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle99.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle99.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle99.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle99.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle99.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZadol.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle99
        Me.gridZadol.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZadol.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn2, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn12, Me.GridViewTextBoxColumn13, Me.GridViewTextBoxColumn31, Me.GridViewTextBoxColumn32, Me.GridViewTextBoxColumn33, Me.Column1})
        DataGridViewCellStyle100.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle100.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle100.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle100.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle100.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle100.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle100.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZadol.DefaultCellStyle = DataGridViewCellStyle100
        Me.gridZadol.Legend = Nothing
        Me.gridZadol.Location = New System.Drawing.Point(3, 3)
        Me.gridZadol.Name = "gridZadol"
        Me.gridZadol.ReadOnly = True
        Me.gridZadol.RowHeadersWidth = 35
        Me.gridZadol.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridZadol.RowsDefaultCellStyle = DataGridViewCellStyle101
        Me.gridZadol.RowsNumbering = True
        Me.gridZadol.RowTemplate.Height = 19
        Me.gridZadol.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZadol.Size = New System.Drawing.Size(832, 152)
        Me.gridZadol.TabIndex = 7
        '
        'GridViewTextBoxColumn2
        '
        Me.GridViewTextBoxColumn2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn2.DataPropertyName = "KVALK_G2"
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle102
        Me.GridViewTextBoxColumn2.HeaderText = "Код валюты цены"
        Me.GridViewTextBoxColumn2.Name = "GridViewTextBoxColumn2"
        Me.GridViewTextBoxColumn2.ReadOnly = True
        Me.GridViewTextBoxColumn2.Width = 53
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatNumber
        Me.GridViewTextBoxColumn9.DataPropertyName = "SUM_R7_3"
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle103.Format = "N2"
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle103
        Me.GridViewTextBoxColumn9.HeaderText = "Начальная задолженность по ПС"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Width = 140
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatNumber
        Me.GridViewTextBoxColumn10.DataPropertyName = "SUM_IZM_VALK_PLUS"
        DataGridViewCellStyle104.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle104.Format = "N2"
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle104
        Me.GridViewTextBoxColumn10.HeaderText = "Увеличение (начисление) суммы начальной задолженности в ""новой"" валюте в случае изме" & _
            "нения кода валюты цены кредитного договора"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Width = 140
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.FormatNumber
    End Sub

End Class
