Imports System.Data.SqlClient
Imports BCCAS.Data
Imports BCCAS.Encoding
Imports System.Timers

Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPartners.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.gridPartners.RowHeadersWidth = 50
        Me.gridPartners.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPartners.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.gridPartners.RowsNumbering = True
        Me.gridPartners.RowTemplate.Height = 19
        Me.gridPartners.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPartners.Size = New System.Drawing.Size(832, 262)
        Me.gridPartners.TabIndex = 25
        '
        'PARTNER_ID
        '
        Me.PARTNER_ID.AllowUserToSee = False
        Me.PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle27
        Me.PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.PARTNER_ID.IsPrimaryKey = True
        Me.PARTNER_ID.Name = "PARTNER_ID"
        Me.PARTNER_ID.ReadOnly = True
        Me.PARTNER_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PARTNER_ID.Visible = False
        Me.PARTNER_ID.Width = 111
        '
        'NAMEP
        '
        Me.NAMEP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEP.DefaultCellStyle = DataGridViewCellStyle28
        Me.NAMEP.FillWeight = 50.0!
        Me.NAMEP.HeaderText = "Наименование"
        Me.NAMEP.Name = "NAMEP"
        Me.NAMEP.ReadOnly = True
        Me.NAMEP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'NAMES
        '
        Me.NAMES.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NAMES.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMES.DataPropertyName = "NAMES"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMES.DefaultCellStyle = DataGridViewCellStyle29
        Me.NAMES.FillWeight = 35.0!
        Me.NAMES.HeaderText = "Наименование страны"
        Me.NAMES.Name = "NAMES"
        Me.NAMES.ReadOnly = True
        Me.NAMES.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS
        '
        Me.KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS.DefaultCellStyle = DataGridViewCellStyle30
        Me.KODS.FillWeight = 15.0!
        Me.KODS.HeaderText = "Код страны"
        Me.KODS.Name = "KODS"
        Me.KODS.ReadOnly = True
        Me.KODS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'PRIZ_AFFILIATED
        '
        Me.PRIZ_AFFILIATED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_AFFILIATED.DataPropertyName = "PRIZ_AFFILIATED"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_AFFILIATED.DefaultCellStyle = DataGridViewCellStyle31
        Me.PRIZ_AFFILIATED.HeaderText = "Признак аффилированного лица"
        Me.PRIZ_AFFILIATED.Name = "PRIZ_AFFILIATED"
        Me.PRIZ_AFFILIATED.ReadOnly = True
        Me.PRIZ_AFFILIATED.Width = 112
        '
        'tabDogovorDetails
        '
        Me.tabDogovorDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDogovorDetails.Controls.Add(Me.Label38)
        Me.tabDogovorDetails.Controls.Add(Me.tbD_END)
        Me.tabDogovorDetails.Controls.Add(Me.Label40)
        Me.tabDogovorDetails.Controls.Add(Me.tbSUMK)
        Me.tabDogovorDetails.Controls.Add(Me.Label39)
        Me.tabDogovorDetails.Controls.Add(Me.tbKVALK)
        Me.tabDogovorDetails.Controls.Add(Me.tbNameValw)
        Me.tabDogovorDetails.Controls.Add(Me.GroupBox9)
        Me.tabDogovorDetails.Location = New System.Drawing.Point(4, 193)
        Me.tabDogovorDetails.Name = "tabDogovorDetails"
        Me.tabDogovorDetails.Size = New System.Drawing.Size(840, 270)
        Me.tabDogovorDetails.TabIndex = 2
        Me.tabDogovorDetails.Text = "3. Общие сведения о контракте"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Location = New System.Drawing.Point(3, 108)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(165, 20)
        Me.Label38.TabIndex = 138
        Me.Label38.Text = "Код валюты"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_END
        '
        Me.tbD_END.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_END.Location = New System.Drawing.Point(493, 156)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.ReadOnly = True
        Me.tbD_END.Size = New System.Drawing.Size(336, 20)
        Me.tbD_END.TabIndex = 34
        Me.tbD_END.TabStop = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Location = New System.Drawing.Point(3, 156)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(484, 20)
        Me.Label40.TabIndex = 132
        Me.Label40.Text = "Дата завершения исполнения обязательств по контракту"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUMK
        '
        Me.tbSUMK.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUMK.Location = New System.Drawing.Point(493, 132)
        Me.tbSUMK.Name = "tbSUMK"
        Me.tbSUMK.ReadOnly = True
        Me.tbSUMK.Size = New System.Drawing.Size(336, 20)
        Me.tbSUMK.TabIndex = 33
        Me.tbSUMK.TabStop = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Silver
        Me.Label39.Location = New System.Drawing.Point(3, 132)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(484, 20)
        Me.Label39.TabIndex = 131
        Me.Label39.Text = "Сумма контракта"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbKVALK
        '
        Me.tbKVALK.Location = New System.Drawing.Point(174, 108)
        Me.tbKVALK.MaxLength = 3
        Me.tbKVALK.Name = "tbKVALK"
        Me.tbKVALK.ReadOnly = True
        Me.tbKVALK.Size = New System.Drawing.Size(93, 20)
        Me.tbKVALK.TabIndex = 31
        Me.tbKVALK.TabStop = False
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(275, 108)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(554, 20)
        Me.tbNameValw.TabIndex = 32
        Me.tbNameValw.TabStop = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.btnEditDogovor)
        Me.GroupBox9.Controls.Add(Me.btnAddDogovor)
        Me.GroupBox9.Controls.Add(Me.BtnClrDogovor)
        Me.GroupBox9.Controls.Add(Me.tbD_KONTR)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.tbN_KONTR)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.btnDogovorSelect)
        Me.GroupBox9.Controls.Add(Me.tbD_DOPSOGL)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Controls.Add(Me.tbN_DOPSOGL)
        Me.GroupBox9.Controls.Add(Me.Label88)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(832, 98)
        Me.GroupBox9.TabIndex = 9
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Информация о контракте"
        '
        'btnEditDogovor
        '
        Me.btnEditDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditDogovor.Enabled = False
        Me.btnEditDogovor.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditDogovor.Location = New System.Drawing.Point(769, 68)
        Me.btnEditDogovor.Name = "btnEditDogovor"
        Me.btnEditDogovor.Size = New System.Drawing.Size(26, 24)
        Me.btnEditDogovor.TabIndex = 86
        Me.btnEditDogovor.TabStop = False
        Me.btnEditDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'btnAddDogovor
        '
        Me.btnAddDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDogovor.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddDogovor.Location = New System.Drawing.Point(737, 68)
        Me.btnAddDogovor.Name = "btnAddDogovor"
        Me.btnAddDogovor.Size = New System.Drawing.Size(26, 24)
        Me.btnAddDogovor.TabIndex = 85
        Me.btnAddDogovor.TabStop = False
        Me.btnAddDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'BtnClrDogovor
        '
        Me.BtnClrDogovor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClrDogovor.Enabled = False
        Me.BtnClrDogovor.Image = My.Resources.Resources.img_Clear_16x16
        Me.BtnClrDogovor.Location = New System.Drawing.Point(801, 68)
        Me.BtnClrDogovor.Name = "BtnClrDogovor"
        Me.BtnClrDogovor.Size = New System.Drawing.Size(26, 24)
        Me.BtnClrDogovor.TabIndex = 84
        Me.BtnClrDogovor.TabStop = False
        Me.BtnClrDogovor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'tbD_KONTR
        '
        Me.tbD_KONTR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_KONTR.Location = New System.Drawing.Point(738, 18)
        Me.tbD_KONTR.MaxLength = 10
        Me.tbD_KONTR.Name = "tbD_KONTR"
        Me.tbD_KONTR.ReadOnly = True
        Me.tbD_KONTR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_KONTR.TabIndex = 27
        Me.tbD_KONTR.TabStop = False
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Silver
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(584, 18)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(147, 20)
        Me.Label60.TabIndex = 16
        Me.Label60.Text = "Дата "
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_KONTR
        '
        Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_KONTR.Location = New System.Drawing.Point(171, 18)
        Me.tbN_KONTR.MaxLength = 100
        Me.tbN_KONTR.Name = "tbN_KONTR"
        Me.tbN_KONTR.ReadOnly = True
        Me.tbN_KONTR.Size = New System.Drawing.Size(407, 20)
        Me.tbN_KONTR.TabIndex = 26
        Me.tbN_KONTR.TabStop = False
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.Silver
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(8, 18)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(157, 20)
        Me.Label61.TabIndex = 14
        Me.Label61.Text = "Номер"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDogovorSelect
        '
        Me.btnDogovorSelect.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDogovorSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDogovorSelect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDogovorSelect.Image = My.Resources.Resources.img_Find_16x16
        Me.btnDogovorSelect.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDogovorSelect.Location = New System.Drawing.Point(7, 68)
        Me.btnDogovorSelect.Name = "btnDogovorSelect"
        Me.btnDogovorSelect.Size = New System.Drawing.Size(725, 24)
        Me.btnDogovorSelect.TabIndex = 30
        Me.btnDogovorSelect.TabStop = False
        Me.btnDogovorSelect.Text = "Выбрать контракт (дополнительное соглашение)"
        '
        'tbD_DOPSOGL
        '
        Me.tbD_DOPSOGL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_DOPSOGL.Location = New System.Drawing.Point(738, 42)
        Me.tbD_DOPSOGL.MaxLength = 10
        Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
        Me.tbD_DOPSOGL.ReadOnly = True
        Me.tbD_DOPSOGL.Size = New System.Drawing.Size(88, 20)
        Me.tbD_DOPSOGL.TabIndex = 29
        Me.tbD_DOPSOGL.TabStop = False
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Silver
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(584, 42)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(147, 20)
        Me.Label62.TabIndex = 7
        Me.Label62.Text = "Дата доп. соглашения"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_DOPSOGL
        '
        Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_DOPSOGL.Location = New System.Drawing.Point(171, 42)
        Me.tbN_DOPSOGL.MaxLength = 100
        Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
        Me.tbN_DOPSOGL.ReadOnly = True
        Me.tbN_DOPSOGL.Size = New System.Drawing.Size(407, 20)
        Me.tbN_DOPSOGL.TabIndex = 28
        Me.tbN_DOPSOGL.TabStop = False
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.Silver
        Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label88.Location = New System.Drawing.Point(8, 42)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(157, 20)
        Me.Label88.TabIndex = 4
        Me.Label88.Text = "Номер доп. соглашения"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabPerevodInfo
        '
        Me.tabPerevodInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPerevodInfo.Controls.Add(Me.btnEditPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnDownPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnUpPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnRemovePerevod)
        Me.tabPerevodInfo.Controls.Add(Me.btnAddPerevod)
        Me.tabPerevodInfo.Controls.Add(Me.gridPerevod)
        Me.tabPerevodInfo.Location = New System.Drawing.Point(4, 193)
        Me.tabPerevodInfo.Name = "tabPerevodInfo"
        Me.tabPerevodInfo.Size = New System.Drawing.Size(840, 270)
        Me.tabPerevodInfo.TabIndex = 3
        Me.tabPerevodInfo.Text = "4. Сведения о постановке на учет, переводе и снятии с учета"
        '
        'btnEditPerevod
        '
        Me.btnEditPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPerevod.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPerevod.Enabled = False
        Me.btnEditPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPerevod.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditPerevod.Location = New System.Drawing.Point(803, 32)
        Me.btnEditPerevod.Name = "btnEditPerevod"
        Me.btnEditPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPerevod.TabIndex = 39
        Me.btnEditPerevod.UseVisualStyleBackColor = False
        '
        'btnDownPerevod
        '
        Me.btnDownPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownPerevod.Enabled = False
        Me.btnDownPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownPerevod.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownPerevod.Location = New System.Drawing.Point(803, 136)
        Me.btnDownPerevod.Name = "btnDownPerevod"
        Me.btnDownPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnDownPerevod.TabIndex = 42
        Me.btnDownPerevod.UseVisualStyleBackColor = True
        '
        'btnUpPerevod
        '
        Me.btnUpPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpPerevod.Enabled = False
        Me.btnUpPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpPerevod.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpPerevod.Location = New System.Drawing.Point(803, 107)
        Me.btnUpPerevod.Name = "btnUpPerevod"
        Me.btnUpPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnUpPerevod.TabIndex = 41
        Me.btnUpPerevod.UseVisualStyleBackColor = True
        '
        'btnRemovePerevod
        '
        Me.btnRemovePerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemovePerevod.Enabled = False
        Me.btnRemovePerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePerevod.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemovePerevod.Location = New System.Drawing.Point(803, 61)
        Me.btnRemovePerevod.Name = "btnRemovePerevod"
        Me.btnRemovePerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnRemovePerevod.TabIndex = 40
        Me.btnRemovePerevod.UseVisualStyleBackColor = True
        '
        'btnAddPerevod
        '
        Me.btnAddPerevod.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPerevod.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPerevod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPerevod.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPerevod.Location = New System.Drawing.Point(803, 3)
        Me.btnAddPerevod.Name = "btnAddPerevod"
        Me.btnAddPerevod.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPerevod.TabIndex = 38
        Me.btnAddPerevod.UseVisualStyleBackColor = False
        '
        'gridPerevod
        '
        Me.gridPerevod.AllowUserToAddRows = False
        Me.gridPerevod.AllowUserToDeleteRows = False
        Me.gridPerevod.AllowUserToOrderColumns = True
        Me.gridPerevod.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.LightGray
        Me.gridPerevod.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.gridPerevod.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPerevod.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPerevod.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle37.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPerevod.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.gridPerevod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPerevod.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEREVOD_ID, Me.REGNB, Me.D_OFORM_PEREVOD, Me.D_CLOSE, Me.O_CLOSE, Me.UNI_ID, Me.MIGRATE_SURROGAT})
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPerevod.DefaultCellStyle = DataGridViewCellStyle38
        Me.gridPerevod.Legend = Nothing
        Me.gridPerevod.Location = New System.Drawing.Point(3, 3)
        Me.gridPerevod.Name = "gridPerevod"
        Me.gridPerevod.ReadOnly = True
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPerevod.RowHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.gridPerevod.RowHeadersWidth = 50
        Me.gridPerevod.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPerevod.RowsDefaultCellStyle = DataGridViewCellStyle42
        Me.gridPerevod.RowsNumbering = True
        Me.gridPerevod.RowTemplate.Height = 19
        Me.gridPerevod.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPerevod.Size = New System.Drawing.Size(794, 263)
        Me.gridPerevod.TabIndex = 37
        '
        'PEREVOD_ID
        '
        Me.PEREVOD_ID.AllowUserToSee = False
        Me.PEREVOD_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PEREVOD_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PEREVOD_ID.DataPropertyName = "PEREVOD_ID"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PEREVOD_ID.DefaultCellStyle = DataGridViewCellStyle18
        Me.PEREVOD_ID.HeaderText = "PEREVOD_ID"
        Me.PEREVOD_ID.IsPrimaryKey = True
        Me.PEREVOD_ID.Name = "PEREVOD_ID"
        Me.PEREVOD_ID.ReadOnly = True
        Me.PEREVOD_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PEREVOD_ID.Visible = False
        '
        'REGNB
        '
        Me.REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.REGNB.DefaultCellStyle = DataGridViewCellStyle8
        Me.REGNB.HeaderText = "Регистрационный номер банка УК"
        Me.REGNB.Name = "REGNB"
        Me.REGNB.ReadOnly = True
        Me.REGNB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATETIME_FORMAT
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle15
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия на обслуживание контракта при его переводе"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'D_CLOSE
        '
        Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DATETIME_FORMAT
        Me.D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "dd.MM.yyyy"
        Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle16
        Me.D_CLOSE.HeaderText = "Дата снятия с учета контракта"
        Me.D_CLOSE.Name = "D_CLOSE"
        Me.D_CLOSE.ReadOnly = True
        Me.D_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle17
        Me.O_CLOSE.HeaderText = "Основание снятия с учета контракта"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'UNI_ID
        '
        Me.UNI_ID.AllowUserToSee = False
        Me.UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.UNI_ID.DefaultCellStyle = DataGridViewCellStyle12
        Me.UNI_ID.HeaderText = "UNI_ID"
        Me.UNI_ID.Name = "UNI_ID"
        Me.UNI_ID.ReadOnly = True
        Me.UNI_ID.Visible = False
        '
        'MIGRATE_SURROGAT
        '
        Me.MIGRATE_SURROGAT.AllowUserToSee = False
        Me.MIGRATE_SURROGAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MIGRATE_SURROGAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MIGRATE_SURROGAT.DataPropertyName = "MIGRATE_SURROGAT"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MIGRATE_SURROGAT.DefaultCellStyle = DataGridViewCellStyle4
        Me.MIGRATE_SURROGAT.HeaderText = "MIGRATE_SURROGAT"
        Me.MIGRATE_SURROGAT.Name = "MIGRATE_SURROGAT"
        Me.MIGRATE_SURROGAT.ReadOnly = True
        Me.MIGRATE_SURROGAT.Visible = False
        '
        'tabPereofInfo
        '
        Me.tabPereofInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabPereofInfo.Controls.Add(Me.btnEditPereof)
        Me.tabPereofInfo.Controls.Add(Me.btnRemovePereof)
        Me.tabPereofInfo.Controls.Add(Me.btnAddPereof)
        Me.tabPereofInfo.Controls.Add(Me.gridPereof)
        Me.tabPereofInfo.Location = New System.Drawing.Point(4, 193)
        Me.tabPereofInfo.Name = "tabPereofInfo"
        Me.tabPereofInfo.Size = New System.Drawing.Size(840, 270)
        Me.tabPereofInfo.TabIndex = 4
        Me.tabPereofInfo.Text = "5. Сведения о внесении изменений"
        '
        'btnEditPereof
        '
        Me.btnEditPereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditPereof.BackColor = System.Drawing.Color.Transparent
        Me.btnEditPereof.Enabled = False
        Me.btnEditPereof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditPereof.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditPereof.Location = New System.Drawing.Point(803, 32)
        Me.btnEditPereof.Name = "btnEditPereof"
        Me.btnEditPereof.Size = New System.Drawing.Size(32, 23)
        Me.btnEditPereof.TabIndex = 45
        Me.btnEditPereof.UseVisualStyleBackColor = False
        '
        'btnRemovePereof
        '
        Me.btnRemovePereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemovePereof.Enabled = False
        Me.btnRemovePereof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemovePereof.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemovePereof.Location = New System.Drawing.Point(803, 61)
        Me.btnRemovePereof.Name = "btnRemovePereof"
        Me.btnRemovePereof.Size = New System.Drawing.Size(32, 23)
        Me.btnRemovePereof.TabIndex = 46
        Me.btnRemovePereof.UseVisualStyleBackColor = True
        '
        'btnAddPereof
        '
        Me.btnAddPereof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddPereof.BackColor = System.Drawing.Color.Transparent
        Me.btnAddPereof.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddPereof.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddPereof.Location = New System.Drawing.Point(803, 3)
        Me.btnAddPereof.Name = "btnAddPereof"
        Me.btnAddPereof.Size = New System.Drawing.Size(32, 23)
        Me.btnAddPereof.TabIndex = 44
        Me.btnAddPereof.UseVisualStyleBackColor = False
        '
        'gridPereof
        '
        Me.gridPereof.AllowUserToAddRows = False
        Me.gridPereof.AllowUserToDeleteRows = False
        Me.gridPereof.AllowUserToOrderColumns = True
        Me.gridPereof.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.LightGray
        Me.gridPereof.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.gridPereof.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPereof.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPereof.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPereof.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.gridPereof.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPereof.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEREOF_ID, Me.MOD_ID, Me.N_PS_MOD, Me.D_PS_MOD, Me.D_PRED_PEREOF, Me.N_DOC_PEREOF, Me.D_SIGN_PEREOF, Me.PRIM, Me.PRIZ_PEREOF, Me.PRIZ_D_SIGN_EQ_D_BEGIN, Me.D_END_PREV, Me.D_MOD_EGRUL})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPereof.DefaultCellStyle = DataGridViewCellStyle13
        Me.gridPereof.Legend = Nothing
        Me.gridPereof.Location = New System.Drawing.Point(3, 3)
        Me.gridPereof.Name = "gridPereof"
        Me.gridPereof.ReadOnly = True
        Me.gridPereof.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPereof.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.gridPereof.RowHeadersVisible = False
        Me.gridPereof.RowHeadersWidth = 50
        Me.gridPereof.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPereof.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.gridPereof.RowTemplate.Height = 19
        Me.gridPereof.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPereof.Size = New System.Drawing.Size(794, 263)
        Me.gridPereof.TabIndex = 43
        '
        'tabRI_6
        '
        Me.tabRI_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_6.Controls.Add(Me.tbD_CLOSE_DR)
        Me.tabRI_6.Controls.Add(Me.Label47)
        Me.tabRI_6.Controls.Add(Me.tbN_PS_DR)
        Me.tabRI_6.Controls.Add(Me.Label44)
        Me.tabRI_6.Location = New System.Drawing.Point(4, 193)
        Me.tabRI_6.Name = "tabRI_6"
        Me.tabRI_6.Size = New System.Drawing.Size(840, 270)
        Me.tabRI_6.TabIndex = 5
        Me.tabRI_6.Text = "6. Сведения о ранее присвоенном контракту уникальном номере"
        '
        'tbD_CLOSE_DR
        '
        Me.tbD_CLOSE_DR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CLOSE_DR.Location = New System.Drawing.Point(458, 29)
        Me.tbD_CLOSE_DR.MaxLength = 10
        Me.tbD_CLOSE_DR.Name = "tbD_CLOSE_DR"
        Me.tbD_CLOSE_DR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_CLOSE_DR.TabIndex = 48
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.Color.Silver
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label47.Location = New System.Drawing.Point(3, 29)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(449, 20)
        Me.Label47.TabIndex = 94
        Me.Label47.Text = "Дата снятия с учета ранее оформленного УК"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_DR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS_DR.Location = New System.Drawing.Point(458, 5)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.Size = New System.Drawing.Size(377, 20)
        Me.tbN_PS_DR.TabIndex = 47
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(449, 20)
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "6. Сведения о ранее присвоенном контракту уникальном номере"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabRI_7
        '
        Me.tabRI_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_7.Controls.Add(Me.chk7_1)
        Me.tabRI_7.Controls.Add(Me.cmb7_2)
        Me.tabRI_7.Controls.Add(Me.Label46)
        Me.tabRI_7.Location = New System.Drawing.Point(4, 193)
        Me.tabRI_7.Name = "tabRI_7"
        Me.tabRI_7.Size = New System.Drawing.Size(840, 270)
        Me.tabRI_7.TabIndex = 16
        Me.tabRI_7.Text = "7. Особые условия контракта"
        '
        'chk7_1
        '
        Me.chk7_1.BackColor = System.Drawing.Color.Silver
        Me.chk7_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chk7_1.Location = New System.Drawing.Point(3, 3)
        Me.chk7_1.Name = "chk7_1"
        Me.chk7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk7_1.Size = New System.Drawing.Size(600, 20)
        Me.chk7_1.TabIndex = 97
        Me.chk7_1.Text = "7.1. Признак наличия в контракте условий, соответствующих пункту 8.5 Инструкции №" &
    " 181-И"
        Me.chk7_1.UseVisualStyleBackColor = False
        '
        'cmb7_2
        '
        Me.cmb7_2.FormattingEnabled = True
        Me.cmb7_2.Location = New System.Drawing.Point(358, 29)
        Me.cmb7_2.Name = "cmb7_2"
        Me.cmb7_2.Size = New System.Drawing.Size(245, 21)
        Me.cmb7_2.TabIndex = 49
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.Color.Silver
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label46.Location = New System.Drawing.Point(3, 29)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(349, 21)
        Me.Label46.TabIndex = 96
        Me.Label46.Text = "7.2. Код периодичности платежей"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabResidentDetails_8
        '
        Me.tabResidentDetails_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabResidentDetails_8.Controls.Add(Me.cmbP_KODS_Name)
        Me.tabResidentDetails_8.Controls.Add(Me.cmbP_KODS)
        Me.tabResidentDetails_8.Controls.Add(Me.Label51)
        Me.tabResidentDetails_8.Controls.Add(Me.cmbP_PRIZ_CREDITOR)
        Me.tabResidentDetails_8.Controls.Add(Me.Label50)
        Me.tabResidentDetails_8.Controls.Add(Me.tbDOCUMENT_DATE)
        Me.tabResidentDetails_8.Controls.Add(Me.Label43)
        Me.tabResidentDetails_8.Controls.Add(Me.tbDOCUMENT_NUMBER)
        Me.tabResidentDetails_8.Controls.Add(Me.Label42)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_DGR)
        Me.tabResidentDetails_8.Controls.Add(Me.Label17)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_KPP)
        Me.tabResidentDetails_8.Controls.Add(Me.Label18)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_INN)
        Me.tabResidentDetails_8.Controls.Add(Me.Label19)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_OGRN)
        Me.tabResidentDetails_8.Controls.Add(Me.Label20)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_Office)
        Me.tabResidentDetails_8.Controls.Add(Me.Label21)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_Korpus)
        Me.tabResidentDetails_8.Controls.Add(Me.Label22)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_House)
        Me.tabResidentDetails_8.Controls.Add(Me.Label23)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_Street)
        Me.tabResidentDetails_8.Controls.Add(Me.Label24)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_Punkt)
        Me.tabResidentDetails_8.Controls.Add(Me.Label25)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_City)
        Me.tabResidentDetails_8.Controls.Add(Me.Label35)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_Region)
        Me.tabResidentDetails_8.Controls.Add(Me.Label36)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_Sub)
        Me.tabResidentDetails_8.Controls.Add(Me.Label37)
        Me.tabResidentDetails_8.Controls.Add(Me.tb8_NameR)
        Me.tabResidentDetails_8.Controls.Add(Me.Label41)
        Me.tabResidentDetails_8.Location = New System.Drawing.Point(4, 193)
        Me.tabResidentDetails_8.Name = "tabResidentDetails_8"
        Me.tabResidentDetails_8.Size = New System.Drawing.Size(840, 270)
        Me.tabResidentDetails_8.TabIndex = 11
        Me.tabResidentDetails_8.Text = "8. Сведения о резиденте (нерезиденте), которому переходят права (требования) (на к" &
    "оторого переводится долг), о новом кредиторе - физическом лице"
        '
        'cmbP_KODS_Name
        '
        Me.cmbP_KODS_Name.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbP_KODS_Name.DisplayMember = "NAMES"
        Me.cmbP_KODS_Name.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_KODS_Name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbP_KODS_Name.FormattingEnabled = True
        Me.cmbP_KODS_Name.Location = New System.Drawing.Point(561, 317)
        Me.cmbP_KODS_Name.MaxLength = 250
        Me.cmbP_KODS_Name.Name = "cmbP_KODS_Name"
        Me.cmbP_KODS_Name.Size = New System.Drawing.Size(270, 21)
        Me.cmbP_KODS_Name.TabIndex = 66
        Me.cmbP_KODS_Name.TabStop = False
        Me.cmbP_KODS_Name.ValueMember = "KOD"
        '
        'cmbP_KODS
        '
        Me.cmbP_KODS.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbP_KODS.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbP_KODS.DisplayMember = "KOD"
        Me.cmbP_KODS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbP_KODS.FormattingEnabled = True
        Me.cmbP_KODS.Location = New System.Drawing.Point(474, 317)
        Me.cmbP_KODS.MaxLength = 3
        Me.cmbP_KODS.Name = "cmbP_KODS"
        Me.cmbP_KODS.Size = New System.Drawing.Size(81, 21)
        Me.cmbP_KODS.TabIndex = 65
        Me.cmbP_KODS.ValueMember = "KOD"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label51.Location = New System.Drawing.Point(3, 317)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(465, 20)
        Me.Label51.TabIndex = 126
        Me.Label51.Text = "Код страны государственной регистрации (места нахождения) нерезидента"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbP_PRIZ_CREDITOR
        '
        Me.cmbP_PRIZ_CREDITOR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbP_PRIZ_CREDITOR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbP_PRIZ_CREDITOR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbP_PRIZ_CREDITOR.FormattingEnabled = True
        Me.cmbP_PRIZ_CREDITOR.Items.AddRange(New Object() {"", "резидент", "новый кредитор - физическое лицо - резидент", "нерезидент"})
        Me.cmbP_PRIZ_CREDITOR.Location = New System.Drawing.Point(561, 5)
        Me.cmbP_PRIZ_CREDITOR.Name = "cmbP_PRIZ_CREDITOR"
        Me.cmbP_PRIZ_CREDITOR.Size = New System.Drawing.Size(270, 21)
        Me.cmbP_PRIZ_CREDITOR.TabIndex = 49
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 5)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(552, 20)
        Me.Label50.TabIndex = 122
        Me.Label50.Text = "Признак лица, которому переходят права (требования) (на которое переводится долг)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOCUMENT_DATE
        '
        Me.tbDOCUMENT_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOCUMENT_DATE.Location = New System.Drawing.Point(594, 293)
        Me.tbDOCUMENT_DATE.MaxLength = 10
        Me.tbDOCUMENT_DATE.Name = "tbDOCUMENT_DATE"
        Me.tbDOCUMENT_DATE.Size = New System.Drawing.Size(101, 20)
        Me.tbDOCUMENT_DATE.TabIndex = 64
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Silver
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label43.Location = New System.Drawing.Point(3, 293)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(584, 20)
        Me.Label43.TabIndex = 120
        Me.Label43.Text = "Дата документа, подтверждающего уступку требования или перевод долга по контракту"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOCUMENT_NUMBER
        '
        Me.tbDOCUMENT_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOCUMENT_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOCUMENT_NUMBER.Location = New System.Drawing.Point(594, 269)
        Me.tbDOCUMENT_NUMBER.MaxLength = 100
        Me.tbDOCUMENT_NUMBER.Name = "tbDOCUMENT_NUMBER"
        Me.tbDOCUMENT_NUMBER.Size = New System.Drawing.Size(237, 20)
        Me.tbDOCUMENT_NUMBER.TabIndex = 63
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.Location = New System.Drawing.Point(3, 269)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(584, 20)
        Me.Label42.TabIndex = 118
        Me.Label42.Text = "Номер документа, подтверждающего уступку требования или перевод долга по контракт" &
    "у"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_DGR
        '
        Me.tb8_DGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_DGR.Location = New System.Drawing.Point(347, 221)
        Me.tb8_DGR.MaxLength = 10
        Me.tb8_DGR.Name = "tb8_DGR"
        Me.tb8_DGR.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

End Class
