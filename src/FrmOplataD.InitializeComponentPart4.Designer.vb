Partial Class FrmOplataD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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

        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(373, 105)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(246, 20)
        Me.Label73.TabIndex = 129
        Me.Label73.Text = "Дата принятия СВО другим банком"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_OZHID
        '
        Me.tbD_OZHID.Location = New System.Drawing.Point(263, 13)
        Me.tbD_OZHID.MaxLength = 10
        Me.tbD_OZHID.Name = "tbD_OZHID"
        Me.tbD_OZHID.Size = New System.Drawing.Size(104, 20)
        Me.tbD_OZHID.TabIndex = 1
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(373, 13)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(187, 20)
        Me.Label65.TabIndex = 128
        Me.Label65.Text = "Срок возврата аванса"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(370, 86)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(201, 12)
        Me.Label40.TabIndex = 127
        Me.Label40.Text = "(для автоматического выявления нарушений)"
        '
        'tbD_SPR_PRED
        '
        Me.tbD_SPR_PRED.Location = New System.Drawing.Point(263, 82)
        Me.tbD_SPR_PRED.MaxLength = 10
        Me.tbD_SPR_PRED.Name = "tbD_SPR_PRED"
        Me.tbD_SPR_PRED.Size = New System.Drawing.Size(104, 20)
        Me.tbD_SPR_PRED.TabIndex = 5
        '
        'tbPRIM_BANK
        '
        Me.tbPRIM_BANK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_BANK.Location = New System.Drawing.Point(263, 268)
        Me.tbPRIM_BANK.MaxLength = 500
        Me.tbPRIM_BANK.Name = "tbPRIM_BANK"
        Me.tbPRIM_BANK.Size = New System.Drawing.Size(569, 20)
        Me.tbPRIM_BANK.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 268)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(249, 20)
        Me.Label30.TabIndex = 122
        Me.Label30.Text = "Особые отметки банка"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TTKod402.SetToolTip(Me.Label30, "Особые отметки банка не отображаются в ВБК")
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(373, 59)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(187, 20)
        Me.Label29.TabIndex = 121
        Me.Label29.Text = "Номер платёжного поручения"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PLAT
        '
        Me.tbN_PLAT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PLAT.Location = New System.Drawing.Point(566, 59)
        Me.tbN_PLAT.MaxLength = 100
        Me.tbN_PLAT.Name = "tbN_PLAT"
        Me.tbN_PLAT.Size = New System.Drawing.Size(266, 20)
        Me.tbN_PLAT.TabIndex = 4
        '
        'tbD_PLAT
        '
        Me.tbD_PLAT.Location = New System.Drawing.Point(263, 59)
        Me.tbD_PLAT.MaxLength = 10
        Me.tbD_PLAT.Name = "tbD_PLAT"
        Me.tbD_PLAT.Size = New System.Drawing.Size(104, 20)
        Me.tbD_PLAT.TabIndex = 3
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(249, 20)
        Me.Label22.TabIndex = 118
        Me.Label22.Text = "Дата платёжного поручения"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(263, 222)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(569, 20)
        Me.tbPRIM.TabIndex = 11
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(8, 222)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(249, 20)
        Me.Label17.TabIndex = 117
        Me.Label17.Text = "Примечание для ВБК"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_OLD
        '
        Me.tbN_PS_OLD.Location = New System.Drawing.Point(263, 36)
        Me.tbN_PS_OLD.MaxLength = 25
        Me.tbN_PS_OLD.Name = "tbN_PS_OLD"
        Me.tbN_PS_OLD.Size = New System.Drawing.Size(297, 20)
        Me.tbN_PS_OLD.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(249, 20)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "Номер ПС, оформленного до 18.06.2004"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabGRAF_VOZVR
        '
        Me.tabGRAF_VOZVR.AutoScroll = True
        Me.tabGRAF_VOZVR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabGRAF_VOZVR.Controls.Add(Me.btnGrafEdit)
        Me.tabGRAF_VOZVR.Controls.Add(Me.btnGrafRemove)
        Me.tabGRAF_VOZVR.Controls.Add(Me.btnGrafAdd)
        Me.tabGRAF_VOZVR.Controls.Add(Me.gridGrafVozvr)
        Me.tabGRAF_VOZVR.Location = New System.Drawing.Point(4, 76)
        Me.tabGRAF_VOZVR.Name = "tabGRAF_VOZVR"
        Me.tabGRAF_VOZVR.Size = New System.Drawing.Size(858, 537)
        Me.tabGRAF_VOZVR.TabIndex = 6
        Me.tabGRAF_VOZVR.Text = "6. График репатриации"
        Me.tabGRAF_VOZVR.ToolTipText = "График репатриации"
        '
        'btnGrafEdit
        '
        Me.btnGrafEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrafEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnGrafEdit.Enabled = False
        Me.btnGrafEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnGrafEdit.Location = New System.Drawing.Point(821, 32)
        Me.btnGrafEdit.Name = "btnGrafEdit"
        Me.btnGrafEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnGrafEdit.TabIndex = 54
        Me.btnGrafEdit.UseVisualStyleBackColor = False
        '
        'btnGrafRemove
        '
        Me.btnGrafRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrafRemove.Enabled = False
        Me.btnGrafRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnGrafRemove.Location = New System.Drawing.Point(821, 61)
        Me.btnGrafRemove.Name = "btnGrafRemove"
        Me.btnGrafRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnGrafRemove.TabIndex = 55
        Me.btnGrafRemove.UseVisualStyleBackColor = True
        '
        'btnGrafAdd
        '
        Me.btnGrafAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrafAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnGrafAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnGrafAdd.Location = New System.Drawing.Point(821, 3)
        Me.btnGrafAdd.Name = "btnGrafAdd"
        Me.btnGrafAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnGrafAdd.TabIndex = 53
        Me.btnGrafAdd.UseVisualStyleBackColor = False
        '
        'gridGrafVozvr
        '
        Me.gridGrafVozvr.AllowUserToAddRows = False
        Me.gridGrafVozvr.AllowUserToDeleteRows = False
        Me.gridGrafVozvr.AllowUserToOrderColumns = True
        Me.gridGrafVozvr.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.LightGray
        Me.gridGrafVozvr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.gridGrafVozvr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridGrafVozvr.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridGrafVozvr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.gridGrafVozvr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridGrafVozvr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GRAF_ID, Me.GRAF_VALK, Me.D_VOZV, Me.SUM_VOZV, Me.D_PROC, Me.SUM_PROC, Me.OS_USL, Me.GRAF_UNI_ID, Me.GRAF_MIGRATE_SURROGAT})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridGrafVozvr.DefaultCellStyle = DataGridViewCellStyle7
        Me.gridGrafVozvr.Legend = Nothing
        Me.gridGrafVozvr.Location = New System.Drawing.Point(3, 3)
        Me.gridGrafVozvr.Name = "gridGrafVozvr"
        Me.gridGrafVozvr.ReadOnly = True
        Me.gridGrafVozvr.ResetSettinsOnVersion = "16.0"
        Me.gridGrafVozvr.RowHeadersWidth = 35
        Me.gridGrafVozvr.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridGrafVozvr.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.gridGrafVozvr.RowsNumbering = True
        Me.gridGrafVozvr.RowTemplate.Height = 19
        Me.gridGrafVozvr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridGrafVozvr.Size = New System.Drawing.Size(812, 501)
        Me.gridGrafVozvr.TabIndex = 43
        '
        'GRAF_ID
        '
        Me.GRAF_ID.AllowUserToSee = False
        Me.GRAF_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GRAF_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRAF_ID.DataPropertyName = "GRAF_ID"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GRAF_ID.DefaultCellStyle = DataGridViewCellStyle9
        Me.GRAF_ID.HeaderText = "GRAF_ID"
        Me.GRAF_ID.IsPrimaryKey = True
        Me.GRAF_ID.Name = "GRAF_ID"
        Me.GRAF_ID.ReadOnly = True
        Me.GRAF_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GRAF_ID.Visible = False
        Me.GRAF_ID.Width = 197
        '
        'GRAF_VALK
        '
        Me.GRAF_VALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GRAF_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRAF_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_VALK.DefaultCellStyle = DataGridViewCellStyle10
        Me.GRAF_VALK.HeaderText = "Код валюты"
        Me.GRAF_VALK.Name = "GRAF_VALK"
        Me.GRAF_VALK.ReadOnly = True
        Me.GRAF_VALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GRAF_VALK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.GRAF_VALK.Width = 58
        '
        'D_VOZV
        '
        Me.D_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_VOZV.DataPropertyName = "D_VOZV"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        Me.D_VOZV.DefaultCellStyle = DataGridViewCellStyle13
        Me.D_VOZV.HeaderText = "Дата погашения основного долга"
        Me.D_VOZV.Name = "D_VOZV"
        Me.D_VOZV.ReadOnly = True
        Me.D_VOZV.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_VOZV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D_VOZV.Width = 115
        '
        'SUM_VOZV
        '
        Me.SUM_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Decimal]
        Me.SUM_VOZV.DataPropertyName = "SUM_VOZV"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        Me.SUM_VOZV.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUM_VOZV.HeaderText = "Сумма платежа основного долга"
        Me.SUM_VOZV.Name = "SUM_VOZV"
        Me.SUM_VOZV.ReadOnly = True
        Me.SUM_VOZV.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUM_VOZV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SUM_VOZV.Width = 113
        '
        'D_PROC
        '
        Me.D_PROC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PROC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PROC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PROC.DataPropertyName = "D_PROC"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_PROC.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_PROC.HeaderText = "Дата процентного платежа"
        Me.D_PROC.Name = "D_PROC"
        Me.D_PROC.ReadOnly = True
        Me.D_PROC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PROC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.D_PROC.Width = 122
        '
        'SUM_PROC
        '
        Me.SUM_PROC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_PROC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_PROC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Decimal]
        Me.SUM_PROC.DataPropertyName = "SUM_PROC"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.SUM_PROC.DefaultCellStyle = DataGridViewCellStyle16
        Me.SUM_PROC.HeaderText = "Сумма процентного платежа"
        Me.SUM_PROC.Name = "SUM_PROC"
        Me.SUM_PROC.ReadOnly = True
        Me.SUM_PROC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SUM_PROC.Width = 133
        '
        'OS_USL
        '
        Me.OS_USL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OS_USL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OS_USL.DataPropertyName = "OS_USL"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OS_USL.DefaultCellStyle = DataGridViewCellStyle17
        Me.OS_USL.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OS_USL.HeaderText = "Описание особых условий"
        Me.OS_USL.Name = "OS_USL"
        Me.OS_USL.ReadOnly = True
        Me.OS_USL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OS_USL.Width = 300
        '
        'GRAF_UNI_ID
        '
        Me.GRAF_UNI_ID.AllowUserToSee = False
        Me.GRAF_UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRAF_UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_UNI_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.GRAF_UNI_ID.HeaderText = "UNI_ID"
        Me.GRAF_UNI_ID.Name = "GRAF_UNI_ID"
        Me.GRAF_UNI_ID.ReadOnly = True
        Me.GRAF_UNI_ID.Visible = False
        '
        'GRAF_MIGRATE_SURROGAT
        '
        Me.GRAF_MIGRATE_SURROGAT.AllowUserToSee = False
        Me.GRAF_MIGRATE_SURROGAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_MIGRATE_SURROGAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRAF_MIGRATE_SURROGAT.DataPropertyName = "MIGRATE_SURROGAT"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_MIGRATE_SURROGAT.DefaultCellStyle = DataGridViewCellStyle21
        Me.GRAF_MIGRATE_SURROGAT.HeaderText = "MIGRATE_SURROGAT"
        Me.GRAF_MIGRATE_SURROGAT.Name = "GRAF_MIGRATE_SURROGAT"
        Me.GRAF_MIGRATE_SURROGAT.ReadOnly = True
        Me.GRAF_MIGRATE_SURROGAT.Visible = False
        '
        'tab788P
        '
        Me.tab788P.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tab788P.Controls.Add(Me.btnDTEdit)
        Me.tab788P.Controls.Add(Me.btnDTRemove)
        Me.tab788P.Controls.Add(Me.btnDTAdd)
        Me.tab788P.Controls.Add(Me.gridDT)
        Me.tab788P.Location = New System.Drawing.Point(4, 76)
        Me.tab788P.Name = "tab788P"
        Me.tab788P.Padding = New System.Windows.Forms.Padding(3)
        Me.tab788P.Size = New System.Drawing.Size(858, 537)
        Me.tab788P.TabIndex = 7
        Me.tab788P.Text = "7. Декларации на товары (788-П)"
        Me.tab788P.ToolTipText = "Декларации на товары (788-П)"
        '
        'btnDTEdit
        '
        Me.btnDTEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDTEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnDTEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDTEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnDTEdit.Location = New System.Drawing.Point(821, 32)
        Me.btnDTEdit.Name = "btnDTEdit"
        Me.btnDTEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnDTEdit.TabIndex = 57
        Me.btnDTEdit.UseVisualStyleBackColor = False
        '
        'btnDTRemove
        '
        Me.btnDTRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDTRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDTRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnDTRemove.Location = New System.Drawing.Point(821, 61)
        Me.btnDTRemove.Name = "btnDTRemove"
        Me.btnDTRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnDTRemove.TabIndex = 58
        Me.btnDTRemove.UseVisualStyleBackColor = True
        '
        'btnDTAdd
        '
        Me.btnDTAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDTAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnDTAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDTAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnDTAdd.Location = New System.Drawing.Point(821, 3)
        Me.btnDTAdd.Name = "btnDTAdd"
        Me.btnDTAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnDTAdd.TabIndex = 56
        Me.btnDTAdd.UseVisualStyleBackColor = False
        '
        'gridDT
        '
        Me.gridDT.AllowUserToAddRows = False
        Me.gridDT.AllowUserToDeleteRows = False
        Me.gridDT.AllowUserToOrderColumns = True
        Me.gridDT.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.LightGray
        Me.gridDT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.gridDT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridDT.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.gridDT.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridDT.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.gridDT.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridDT.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DT_ID, Me.ND, Me.G0121, Me.G221, Me.G222, Me.G28221, Me.G28212, Me.DT_STATUS_DESCRIPTION, Me.ND_CBR, Me.G0121_CBR, Me.G221_CBR, Me.G222_CBR, Me.G28221_CBR, Me.G28212_CBR, Me.EXIST_CBR, Me.COMMENT_CBR, Me.FILE_NAME_QUERY, Me.REC_ID_FULL, Me.FILE_NAME_ARJ, Me.FILE_NAME_CBR, Me.FILE_NAME_ES, Me.REC_ID_FULL_ES, Me.NAMEV_CBR, Me.STATUS_DT})
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridDT.DefaultCellStyle = DataGridViewCellStyle26
        Me.gridDT.Legend = Nothing
        Me.gridDT.Location = New System.Drawing.Point(3, 3)
        Me.gridDT.Name = "gridDT"
        Me.gridDT.ReadOnly = True
        Me.gridDT.RowHeadersVisible = False
        Me.gridDT.RowHeadersWidth = 45
        Me.gridDT.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridDT.RowsDefaultCellStyle = DataGridViewCellStyle27
        Me.gridDT.RowTemplate.Height = 19
        Me.gridDT.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDT.Size = New System.Drawing.Size(812, 501)
        Me.gridDT.TabIndex = 24
        '
        'DT_ID
        '
        Me.DT_ID.AllowUserToSee = False
        Me.DT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DT_ID.DataPropertyName = "DT_ID"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DT_ID.DefaultCellStyle = DataGridViewCellStyle28
        Me.DT_ID.HeaderText = "DT_ID"
        Me.DT_ID.Name = "DT_ID"
        Me.DT_ID.ReadOnly = True
        Me.DT_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DT_ID.Visible = False
        '
        'ND
        '
        Me.ND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ND.DataPropertyName = "ND"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ND.DefaultCellStyle = DataGridViewCellStyle29
        Me.ND.HeaderText = "Номер ДТ"
        Me.ND.Name = "ND"
        Me.ND.ReadOnly = True
        Me.ND.Width = 160
        '
        'G0121
        '
        Me.G0121.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G0121.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G0121.DataPropertyName = "G0121"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G0121.DefaultCellStyle = DataGridViewCellStyle30
        Me.G0121.HeaderText = "Код заявляемой таможенной процедуры"
        Me.G0121.Name = "G0121"
        Me.G0121.ReadOnly = True
        '
        'G221
        '
        Me.G221.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G221.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G221.DataPropertyName = "G221"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G221.DefaultCellStyle = DataGridViewCellStyle31
        Me.G221.HeaderText = "Код валюты договора"
        Me.G221.Name = "G221"
        Me.G221.ReadOnly = True
        Me.G221.Width = 80
        '
        'G222
        '
        Me.G222.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.G222.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G222.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Decimal]
        Me.G222.DataPropertyName = "G222"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N2"
        Me.G222.DefaultCellStyle = DataGridViewCellStyle11
        Me.G222.HeaderText = "Общая стоимость товаров (сумма перемещаемой наличной валюты)"
        Me.G222.Name = "G222"
        Me.G222.ReadOnly = True
        Me.G222.Width = 165
        '
        'G28221
        '
        Me.G28221.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28221.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G28221.DataPropertyName = "G28221"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28221.DefaultCellStyle = DataGridViewCellStyle32
        Me.G28221.HeaderText = "Код характера сделки"
        Me.G28221.Name = "G28221"
        Me.G28221.ReadOnly = True
        Me.G28221.Width = 80
        '
        'G28212
        '
        Me.G28212.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28212.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G28212.DataPropertyName = "G28212"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28212.DefaultCellStyle = DataGridViewCellStyle33
        Me.G28212.HeaderText = "Код особенностей внешнеэкономической сделки"
        Me.G28212.Name = "G28212"
        Me.G28212.ReadOnly = True
        Me.G28212.Width = 160
        '
        'DT_STATUS_DESCRIPTION
        '
        Me.DT_STATUS_DESCRIPTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DT_STATUS_DESCRIPTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DT_STATUS_DESCRIPTION.DataPropertyName = "DT_STATUS_DESCRIPTION"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DT_STATUS_DESCRIPTION.DefaultCellStyle = DataGridViewCellStyle34
        Me.DT_STATUS_DESCRIPTION.HeaderText = "Статус ДТ"
        Me.DT_STATUS_DESCRIPTION.Name = "DT_STATUS_DESCRIPTION"
        Me.DT_STATUS_DESCRIPTION.ReadOnly = True
        Me.DT_STATUS_DESCRIPTION.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DT_STATUS_DESCRIPTION.Width = 150
        '
        'ND_CBR
        '
        Me.ND_CBR.AllowUserToSee = False
        Me.ND_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ND_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ND_CBR.DataPropertyName = "ND_CBR"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ND_CBR.DefaultCellStyle = DataGridViewCellStyle36
        Me.ND_CBR.HeaderText = "ND_CBR"
        Me.ND_CBR.Name = "ND_CBR"
        Me.ND_CBR.ReadOnly = True
        Me.ND_CBR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ND_CBR.Visible = False
        '
        'G0121_CBR
        '
        Me.G0121_CBR.AllowUserToSee = False
        Me.G0121_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G0121_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G0121_CBR.DataPropertyName = "G0121_CBR"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G0121_CBR.DefaultCellStyle = DataGridViewCellStyle37
        Me.G0121_CBR.HeaderText = "G0121_CBR"
        Me.G0121_CBR.Name = "G0121_CBR"
        Me.G0121_CBR.ReadOnly = True
        Me.G0121_CBR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.G0121_CBR.Visible = False
        '
        'G221_CBR
        '
        Me.G221_CBR.AllowUserToSee = False
        Me.G221_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G221_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G221_CBR.DataPropertyName = "G221_CBR"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G221_CBR.DefaultCellStyle = DataGridViewCellStyle35
        Me.G221_CBR.HeaderText = "G221_CBR"
        Me.G221_CBR.Name = "G221_CBR"
        Me.G221_CBR.ReadOnly = True
        Me.G221_CBR.Visible = False
        '
        'G222_CBR
        '
        Me.G222_CBR.AllowUserToSee = False
        Me.G222_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G222_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G222_CBR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Decimal]
        Me.G222_CBR.DataPropertyName = "G222_CBR"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "N2"
        Me.G222_CBR.DefaultCellStyle = DataGridViewCellStyle12
        Me.G222_CBR.HeaderText = "G222_CBR"
        Me.G222_CBR.Name = "G222_CBR"
        Me.G222_CBR.ReadOnly = True
        Me.G222_CBR.Visible = False
        '
        'G28221_CBR
        '
        Me.G28221_CBR.AllowUserToSee = False
        Me.G28221_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28221_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G28221_CBR.DataPropertyName = "G28221_CBR"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28221_CBR.DefaultCellStyle = DataGridViewCellStyle25
        Me.G28221_CBR.HeaderText = "G28221_CBR"
        Me.G28221_CBR.Name = "G28221_CBR"
        Me.G28221_CBR.ReadOnly = True
        Me.G28221_CBR.Visible = False
        '
        'G28212_CBR
        '
        Me.G28212_CBR.AllowUserToSee = False
        Me.G28212_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28212_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.G28212_CBR.DataPropertyName = "G28212_CBR"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.G28212_CBR.DefaultCellStyle = DataGridViewCellStyle22
        Me.G28212_CBR.HeaderText = "G28212_CBR"
        Me.G28212_CBR.Name = "G28212_CBR"
        Me.G28212_CBR.ReadOnly = True
        Me.G28212_CBR.Visible = False
        '
        'EXIST_CBR
        '
        Me.EXIST_CBR.AllowUserToSee = False
        Me.EXIST_CBR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EXIST_CBR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.EXIST_CBR.DataPropertyName = "EXIST_CBR"

    End Sub

End Class
