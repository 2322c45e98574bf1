Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle182 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle183 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle184 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle185 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle186 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle187 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle188 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle189 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle190 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle191 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle192 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle193 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle194 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle195 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUK_Credit))
        Dim DataGridViewCellStyle196 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle197 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle198 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle199 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle200 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle201 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle202 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle203 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle204 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle205 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle206 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ZAIM_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.ZAIM_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Me.ZAIM_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.ZAIM_SUMP.DefaultCellStyle = DataGridViewCellStyle1
        Me.ZAIM_SUMP.FillWeight = 80.0!
        Me.ZAIM_SUMP.HeaderText = "Предоставленная сумма денежных средств"
        Me.ZAIM_SUMP.Name = "ZAIM_SUMP"
        Me.ZAIM_SUMP.ReadOnly = True
        Me.ZAIM_SUMP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZAIM_SUM_PROC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_SUM_PROC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_SUM_PROC.DataPropertyName = "SUM_PROC"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_SUM_PROC.DefaultCellStyle = DataGridViewCellStyle3
        Me.ZAIM_SUM_PROC.FillWeight = 80.0!
        Me.ZAIM_SUM_PROC.HeaderText = "Доля в общей сумме кредита (займа) (%)"
        Me.ZAIM_SUM_PROC.Name = "ZAIM_SUM_PROC"
        Me.ZAIM_SUM_PROC.ReadOnly = True
        Me.ZAIM_SUM_PROC.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ZAIM_UNI_ID.AllowUserToSee = False
        Me.ZAIM_UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle182.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_UNI_ID.DefaultCellStyle = DataGridViewCellStyle182
        Me.ZAIM_UNI_ID.HeaderText = "UNI_ID"
        Me.ZAIM_UNI_ID.Name = "ZAIM_UNI_ID"
        Me.ZAIM_UNI_ID.ReadOnly = True
        Me.ZAIM_UNI_ID.Visible = False
        Me.ZAIM_MIGRATE_SURROGAT.AllowUserToSee = False
        Me.ZAIM_MIGRATE_SURROGAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_MIGRATE_SURROGAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_MIGRATE_SURROGAT.DataPropertyName = "MIGRATE_SURROGAT"
        DataGridViewCellStyle183.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_MIGRATE_SURROGAT.DefaultCellStyle = DataGridViewCellStyle183
        Me.ZAIM_MIGRATE_SURROGAT.HeaderText = "MIGRATE_SURROGAT"
        Me.ZAIM_MIGRATE_SURROGAT.Name = "ZAIM_MIGRATE_SURROGAT"
        Me.ZAIM_MIGRATE_SURROGAT.ReadOnly = True
        Me.ZAIM_MIGRATE_SURROGAT.Visible = False
        '
        'tabResidentDetails_9
        '
        Me.tabResidentDetails_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabResidentDetails_9.Controls.Add(Me.cmbP_KODS_Name)
        Me.tabResidentDetails_9.Controls.Add(Me.cmbP_KODS)
        Me.tabResidentDetails_9.Controls.Add(Me.Label74)
        Me.tabResidentDetails_9.Controls.Add(Me.cmbP_PRIZ_CREDITOR)
        Me.tabResidentDetails_9.Controls.Add(Me.Label73)
        Me.tabResidentDetails_9.Controls.Add(Me.tbDOCUMENT_DATE)
        Me.tabResidentDetails_9.Controls.Add(Me.Label43)
        Me.tabResidentDetails_9.Controls.Add(Me.tbDOCUMENT_NUMBER)
        Me.tabResidentDetails_9.Controls.Add(Me.Label42)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_DGR)
        Me.tabResidentDetails_9.Controls.Add(Me.Label17)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_KPP)
        Me.tabResidentDetails_9.Controls.Add(Me.Label18)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_INN)
        Me.tabResidentDetails_9.Controls.Add(Me.Label19)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_OGRN)
        Me.tabResidentDetails_9.Controls.Add(Me.Label20)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_Office)
        Me.tabResidentDetails_9.Controls.Add(Me.Label21)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_Korpus)
        Me.tabResidentDetails_9.Controls.Add(Me.Label22)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_House)
        Me.tabResidentDetails_9.Controls.Add(Me.Label23)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_Street)
        Me.tabResidentDetails_9.Controls.Add(Me.Label24)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_Punkt)
        Me.tabResidentDetails_9.Controls.Add(Me.Label25)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_City)
        Me.tabResidentDetails_9.Controls.Add(Me.Label35)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_Region)
        Me.tabResidentDetails_9.Controls.Add(Me.Label36)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_Sub)
        Me.tabResidentDetails_9.Controls.Add(Me.Label37)
        Me.tabResidentDetails_9.Controls.Add(Me.tb8_NameR)
        Me.tabResidentDetails_9.Controls.Add(Me.Label41)
        Me.tabResidentDetails_9.Location = New System.Drawing.Point(4, 217)
        Me.tabResidentDetails_9.Name = "tabResidentDetails_9"
        Me.tabResidentDetails_9.Size = New System.Drawing.Size(840, 277)
        Me.tabResidentDetails_9.TabIndex = 11
        Me.tabResidentDetails_9.Text = "9. Сведения о резиденте (нерезиденте), которому переходят права, о новом кредитор" &
    "е - физическом лице"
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
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Silver
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label74.Location = New System.Drawing.Point(3, 317)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(465, 20)
        Me.Label74.TabIndex = 129
        Me.Label74.Text = "Код страны государственной регистрации (места нахождения) нерезидента"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.cmbP_PRIZ_CREDITOR.Size = New System.Drawing.Size(272, 21)
        Me.cmbP_PRIZ_CREDITOR.TabIndex = 49
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Silver
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label73.Location = New System.Drawing.Point(3, 5)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(552, 20)
        Me.Label73.TabIndex = 123
        Me.Label73.Text = "Признак лица, которому переходят права (требования) (на которое переводится долг)" &
    ""
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOCUMENT_DATE
        '
        Me.tbDOCUMENT_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOCUMENT_DATE.Location = New System.Drawing.Point(597, 293)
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
        Me.Label43.Size = New System.Drawing.Size(587, 20)
        Me.Label43.TabIndex = 120
        Me.Label43.Text = "Дата документа, подтверждающего уступку требования или перевод долга по договору"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbDOCUMENT_NUMBER
        '
        Me.tbDOCUMENT_NUMBER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOCUMENT_NUMBER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOCUMENT_NUMBER.Location = New System.Drawing.Point(597, 269)
        Me.tbDOCUMENT_NUMBER.MaxLength = 100
        Me.tbDOCUMENT_NUMBER.Name = "tbDOCUMENT_NUMBER"
        Me.tbDOCUMENT_NUMBER.Size = New System.Drawing.Size(236, 20)
        Me.tbDOCUMENT_NUMBER.TabIndex = 63
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Silver
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label42.Location = New System.Drawing.Point(3, 269)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(587, 20)
        Me.Label42.TabIndex = 118
        Me.Label42.Text = "Номер документа, подтверждающего уступку требования или перевод долга по договору" &
    ""
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_DGR
        '
        Me.tb8_DGR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_DGR.Location = New System.Drawing.Point(347, 221)
        Me.tb8_DGR.MaxLength = 10
        Me.tb8_DGR.Name = "tb8_DGR"
        Me.tb8_DGR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tb8_DGR.Size = New System.Drawing.Size(121, 20)
        Me.tb8_DGR.TabIndex = 60
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Silver
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 221)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(338, 20)
        Me.Label17.TabIndex = 117
        Me.Label17.Text = "Дата внесения записи в государственный реестр"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_KPP
        '
        Me.tb8_KPP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_KPP.Location = New System.Drawing.Point(597, 245)
        Me.tb8_KPP.MaxLength = 9
        Me.tb8_KPP.Name = "tb8_KPP"
        Me.tb8_KPP.Size = New System.Drawing.Size(236, 20)
        Me.tb8_KPP.TabIndex = 62
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Silver
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label18.Location = New System.Drawing.Point(474, 245)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 20)
        Me.Label18.TabIndex = 116
        Me.Label18.Text = "КПП"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_INN
        '
        Me.tb8_INN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_INN.Location = New System.Drawing.Point(225, 245)
        Me.tb8_INN.MaxLength = 12
        Me.tb8_INN.Name = "tb8_INN"
        Me.tb8_INN.Size = New System.Drawing.Size(243, 20)
        Me.tb8_INN.TabIndex = 61
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 245)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(216, 20)
        Me.Label19.TabIndex = 115
        Me.Label19.Text = "ИНН"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_OGRN
        '
        Me.tb8_OGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_OGRN.Location = New System.Drawing.Point(347, 197)
        Me.tb8_OGRN.MaxLength = 15
        Me.tb8_OGRN.Name = "tb8_OGRN"
        Me.tb8_OGRN.Size = New System.Drawing.Size(243, 20)
        Me.tb8_OGRN.TabIndex = 59
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Silver
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Location = New System.Drawing.Point(3, 197)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(338, 20)
        Me.Label20.TabIndex = 110
        Me.Label20.Text = "Основной государственный регистрационный номер"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Office
        '
        Me.tb8_Office.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Office.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Office.Location = New System.Drawing.Point(715, 173)
        Me.tb8_Office.MaxLength = 100
        Me.tb8_Office.Name = "tb8_Office"
        Me.tb8_Office.Size = New System.Drawing.Size(118, 20)
        Me.tb8_Office.TabIndex = 58
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Silver
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.Location = New System.Drawing.Point(596, 173)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(114, 20)
        Me.Label21.TabIndex = 108
        Me.Label21.Text = "Офис (квартира)"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Korpus
        '
        Me.tb8_Korpus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Korpus.Location = New System.Drawing.Point(474, 173)
        Me.tb8_Korpus.MaxLength = 100
        Me.tb8_Korpus.Name = "tb8_Korpus"
        Me.tb8_Korpus.Size = New System.Drawing.Size(116, 20)
        Me.tb8_Korpus.TabIndex = 57
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Silver
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label22.Location = New System.Drawing.Point(347, 173)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(121, 20)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "Корпус (строение)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_House
        '
        Me.tb8_House.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_House.Location = New System.Drawing.Point(225, 173)
        Me.tb8_House.MaxLength = 100
        Me.tb8_House.Name = "tb8_House"
        Me.tb8_House.Size = New System.Drawing.Size(116, 20)
        Me.tb8_House.TabIndex = 56
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Silver
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.Location = New System.Drawing.Point(3, 173)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(216, 20)
        Me.Label23.TabIndex = 102
        Me.Label23.Text = "Номер дома (владение)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Street
        '
        Me.tb8_Street.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Street.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Street.Location = New System.Drawing.Point(225, 149)
        Me.tb8_Street.MaxLength = 250
        Me.tb8_Street.Name = "tb8_Street"
        Me.tb8_Street.Size = New System.Drawing.Size(608, 20)
        Me.tb8_Street.TabIndex = 55
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Silver
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 149)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(216, 20)
        Me.Label24.TabIndex = 99
        Me.Label24.Text = "Улица (проспект, переулок и т.д.)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Punkt
        '
        Me.tb8_Punkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Punkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Punkt.Location = New System.Drawing.Point(225, 125)
        Me.tb8_Punkt.MaxLength = 250
        Me.tb8_Punkt.Name = "tb8_Punkt"
        Me.tb8_Punkt.Size = New System.Drawing.Size(608, 20)
        Me.tb8_Punkt.TabIndex = 54
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Silver
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.Location = New System.Drawing.Point(3, 125)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(216, 20)
        Me.Label25.TabIndex = 97
        Me.Label25.Text = "Населённый пункт"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_City
        '
        Me.tb8_City.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_City.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_City.Location = New System.Drawing.Point(225, 101)
        Me.tb8_City.MaxLength = 250
        Me.tb8_City.Name = "tb8_City"
        Me.tb8_City.Size = New System.Drawing.Size(608, 20)
        Me.tb8_City.TabIndex = 53
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Silver
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label35.Location = New System.Drawing.Point(3, 101)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(216, 20)
        Me.Label35.TabIndex = 95
        Me.Label35.Text = "Город"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Region
        '
        Me.tb8_Region.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Region.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Region.Location = New System.Drawing.Point(225, 77)
        Me.tb8_Region.MaxLength = 250
        Me.tb8_Region.Name = "tb8_Region"
        Me.tb8_Region.Size = New System.Drawing.Size(608, 20)
        Me.tb8_Region.TabIndex = 52
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Silver
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label36.Location = New System.Drawing.Point(3, 77)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(216, 20)
        Me.Label36.TabIndex = 94
        Me.Label36.Text = "Район"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_Sub
        '
        Me.tb8_Sub.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_Sub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_Sub.Location = New System.Drawing.Point(225, 53)
        Me.tb8_Sub.MaxLength = 250
        Me.tb8_Sub.Name = "tb8_Sub"
        Me.tb8_Sub.Size = New System.Drawing.Size(608, 20)
        Me.tb8_Sub.TabIndex = 51
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Silver
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label37.Location = New System.Drawing.Point(3, 53)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(216, 20)
        Me.Label37.TabIndex = 93
        Me.Label37.Text = "Субъект РФ"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tb8_NameR
        '
        Me.tb8_NameR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb8_NameR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tb8_NameR.Location = New System.Drawing.Point(225, 29)
        Me.tb8_NameR.MaxLength = 300
        Me.tb8_NameR.Name = "tb8_NameR"
        Me.tb8_NameR.Size = New System.Drawing.Size(608, 20)
        Me.tb8_NameR.TabIndex = 50
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.Silver
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label41.Location = New System.Drawing.Point(3, 29)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(216, 20)
        Me.Label41.TabIndex = 92
        Me.Label41.Text = "Наименование"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabThirdParty
        '
        Me.tabThirdParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabThirdParty.Controls.Add(Me.gridThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnEditThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnDownThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnUpThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnRemoveThirdParty)
        Me.tabThirdParty.Controls.Add(Me.btnAddThirdParty)
        Me.tabThirdParty.Location = New System.Drawing.Point(4, 217)
        Me.tabThirdParty.Name = "tabThirdParty"
        Me.tabThirdParty.Size = New System.Drawing.Size(840, 277)
        Me.tabThirdParty.TabIndex = 22
        Me.tabThirdParty.Text = "10. Сведения о третьем лице, которым осуществлен (в пользу которого осуществлен)" &
    " платеж или иное исполнение обязательств"
        '
        'gridThirdParty
        '
        Me.gridThirdParty.AllowUserToAddRows = False
        Me.gridThirdParty.AllowUserToDeleteRows = False
        Me.gridThirdParty.AllowUserToOrderColumns = True
        Me.gridThirdParty.AllowUserToResizeRows = False
        DataGridViewCellStyle184.BackColor = System.Drawing.Color.LightGray
        Me.gridThirdParty.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle184
        Me.gridThirdParty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridThirdParty.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridThirdParty.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle185.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle185.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle185.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle185.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle185.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle185.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle185.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridThirdParty.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle185
        Me.gridThirdParty.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridThirdParty.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.PS_THIRD_PARTY_ID, Me.THIRD_PARTY_ID, Me.NAME_9, Me.INN, Me.KODS_9, Me.PRIM_9})
        DataGridViewCellStyle186.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle186.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle186.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle186.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle186.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle186.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle186.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridThirdParty.DefaultCellStyle = DataGridViewCellStyle186
        Me.gridThirdParty.Legend = Nothing
        Me.gridThirdParty.Location = New System.Drawing.Point(3, 3)
        Me.gridThirdParty.Name = "gridThirdParty"
        Me.gridThirdParty.ReadOnly = True
        DataGridViewCellStyle187.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle187.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle187.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle187.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle187.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle187.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle187.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridThirdParty.RowHeadersDefaultCellStyle = DataGridViewCellStyle187
        Me.gridThirdParty.RowHeadersWidth = 50
        Me.gridThirdParty.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle188.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridThirdParty.RowsDefaultCellStyle = DataGridViewCellStyle188
        Me.gridThirdParty.RowsNumbering = True
        Me.gridThirdParty.RowTemplate.Height = 19
        Me.gridThirdParty.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridThirdParty.Size = New System.Drawing.Size(791, 270)
        Me.gridThirdParty.TabIndex = 54
        '
        'ID
        '
        Me.ID.AllowUserToSee = False
        Me.ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ID.DataPropertyName = "ID"
        DataGridViewCellStyle189.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ID.DefaultCellStyle = DataGridViewCellStyle189
        Me.ID.HeaderText = "ID"
        Me.ID.IsPrimaryKey = True
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'PS_THIRD_PARTY_ID
        '
        Me.PS_THIRD_PARTY_ID.AllowUserToSee = False
        Me.PS_THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_THIRD_PARTY_ID.DataPropertyName = "PS_THIRD_PARTY_ID"
        DataGridViewCellStyle190.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle190
        Me.PS_THIRD_PARTY_ID.HeaderText = "PS_THIRD_PARTY_ID"
        Me.PS_THIRD_PARTY_ID.Name = "PS_THIRD_PARTY_ID"
        Me.PS_THIRD_PARTY_ID.ReadOnly = True
        Me.PS_THIRD_PARTY_ID.Visible = False
        '
        'THIRD_PARTY_ID
        '
        Me.THIRD_PARTY_ID.AllowUserToSee = False
        Me.THIRD_PARTY_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.THIRD_PARTY_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.THIRD_PARTY_ID.DataPropertyName = "THIRD_PARTY_ID"
        DataGridViewCellStyle191.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.THIRD_PARTY_ID.DefaultCellStyle = DataGridViewCellStyle191
        Me.THIRD_PARTY_ID.HeaderText = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.Name = "THIRD_PARTY_ID"
        Me.THIRD_PARTY_ID.ReadOnly = True
        Me.THIRD_PARTY_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.THIRD_PARTY_ID.Visible = False
        '
        'NAME_9
        '
        Me.NAME_9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAME_9.DataPropertyName = "NAME"
        DataGridViewCellStyle192.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAME_9.DefaultCellStyle = DataGridViewCellStyle192
        Me.NAME_9.FillWeight = 200.0!
        Me.NAME_9.HeaderText = "Наименование"
        Me.NAME_9.Name = "NAME_9"
        Me.NAME_9.ReadOnly = True
        Me.NAME_9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'INN
        '
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle193.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.DefaultCellStyle = DataGridViewCellStyle193
        Me.INN.HeaderText = "ИНН"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'KODS_9
        '
        Me.KODS_9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_9.DataPropertyName = "KODS"
        DataGridViewCellStyle194.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_9.DefaultCellStyle = DataGridViewCellStyle194
        Me.KODS_9.FillWeight = 70.0!
        Me.KODS_9.HeaderText = "Код страны"
        Me.KODS_9.Name = "KODS_9"
        Me.KODS_9.ReadOnly = True
        '
        'PRIM_9
        '
        Me.PRIM_9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIM_9.DataPropertyName = "PRIM"
        DataGridViewCellStyle195.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_9.DefaultCellStyle = DataGridViewCellStyle195
        Me.PRIM_9.HeaderText = "Примечание"
        Me.PRIM_9.Name = "PRIM_9"
        Me.PRIM_9.ReadOnly = True
        '
        'btnEditThirdParty
        '
        Me.btnEditThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditThirdParty.BackColor = System.Drawing.Color.Transparent
        Me.btnEditThirdParty.Enabled = False
        Me.btnEditThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditThirdParty.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditThirdParty.Location = New System.Drawing.Point(800, 32)
        Me.btnEditThirdParty.Name = "btnEditThirdParty"
        Me.btnEditThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnEditThirdParty.TabIndex = 50
        Me.btnEditThirdParty.UseVisualStyleBackColor = False
        '
        'btnDownThirdParty
        '
        Me.btnDownThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownThirdParty.Enabled = False
        Me.btnDownThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDownThirdParty.Image = My.Resources.Resources.img_MoveDown_16x16
        Me.btnDownThirdParty.Location = New System.Drawing.Point(800, 136)
        Me.btnDownThirdParty.Name = "btnDownThirdParty"
        Me.btnDownThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnDownThirdParty.TabIndex = 53
        Me.btnDownThirdParty.UseVisualStyleBackColor = True
        '
        'btnUpThirdParty
        '
        Me.btnUpThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpThirdParty.Enabled = False
        Me.btnUpThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUpThirdParty.Image = My.Resources.Resources.img_MoveUp_16x16
        Me.btnUpThirdParty.Location = New System.Drawing.Point(800, 107)
        Me.btnUpThirdParty.Name = "btnUpThirdParty"
        Me.btnUpThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnUpThirdParty.TabIndex = 52
        Me.btnUpThirdParty.UseVisualStyleBackColor = True
        '
        'btnRemoveThirdParty
        '
        Me.btnRemoveThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveThirdParty.Enabled = False
        Me.btnRemoveThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveThirdParty.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemoveThirdParty.Location = New System.Drawing.Point(800, 61)
        Me.btnRemoveThirdParty.Name = "btnRemoveThirdParty"
        Me.btnRemoveThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnRemoveThirdParty.TabIndex = 51
        Me.btnRemoveThirdParty.UseVisualStyleBackColor = True
        '
        'btnAddThirdParty
        '
        Me.btnAddThirdParty.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddThirdParty.BackColor = System.Drawing.Color.Transparent
        Me.btnAddThirdParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddThirdParty.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddThirdParty.Location = New System.Drawing.Point(800, 3)
        Me.btnAddThirdParty.Name = "btnAddThirdParty"
        Me.btnAddThirdParty.Size = New System.Drawing.Size(32, 23)
        Me.btnAddThirdParty.TabIndex = 49
        Me.btnAddThirdParty.UseVisualStyleBackColor = False
        '
        'tabOplataInfo
        '
        Me.tabOplataInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabOplataInfo.Controls.Add(Me.btnDelAllOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnSumOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnEditOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnRemoveOplata)
        Me.tabOplataInfo.Controls.Add(Me.btnAddOplata)
        Me.tabOplataInfo.Controls.Add(Me.gridOplata)
        Me.tabOplataInfo.Location = New System.Drawing.Point(4, 217)
        Me.tabOplataInfo.Name = "tabOplataInfo"
        Me.tabOplataInfo.Size = New System.Drawing.Size(840, 277)
        Me.tabOplataInfo.TabIndex = 7
        Me.tabOplataInfo.Text = "Сведения о платежах"
        '
        'btnDelAllOplata
        '
        Me.btnDelAllOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelAllOplata.Enabled = False
        Me.btnDelAllOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelAllOplata.Image = CType(resources.GetObject("btnDelAllOplata.Image"), System.Drawing.Image)
        Me.btnDelAllOplata.Location = New System.Drawing.Point(803, 131)
        Me.btnDelAllOplata.Name = "btnDelAllOplata"
        Me.btnDelAllOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnDelAllOplata.TabIndex = 53
        Me.btnDelAllOplata.UseVisualStyleBackColor = True
        '
        'btnSumOplata
        '
        Me.btnSumOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSumOplata.Enabled = False
        Me.btnSumOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSumOplata.Image = CType(resources.GetObject("btnSumOplata.Image"), System.Drawing.Image)
        Me.btnSumOplata.Location = New System.Drawing.Point(803, 102)
        Me.btnSumOplata.Name = "btnSumOplata"
        Me.btnSumOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnSumOplata.TabIndex = 52
        Me.btnSumOplata.UseVisualStyleBackColor = True
        '
        'btnEditOplata
        '
        Me.btnEditOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditOplata.BackColor = System.Drawing.Color.Transparent
        Me.btnEditOplata.Enabled = False
        Me.btnEditOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEditOplata.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnEditOplata.Location = New System.Drawing.Point(803, 32)
        Me.btnEditOplata.Name = "btnEditOplata"
        Me.btnEditOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnEditOplata.TabIndex = 48
        Me.btnEditOplata.UseVisualStyleBackColor = False
        '
        'btnRemoveOplata
        '
        Me.btnRemoveOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveOplata.Enabled = False
        Me.btnRemoveOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRemoveOplata.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnRemoveOplata.Location = New System.Drawing.Point(803, 61)
        Me.btnRemoveOplata.Name = "btnRemoveOplata"
        Me.btnRemoveOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnRemoveOplata.TabIndex = 49
        Me.btnRemoveOplata.UseVisualStyleBackColor = True
        '
        'btnAddOplata
        '
        Me.btnAddOplata.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddOplata.BackColor = System.Drawing.Color.Transparent
        Me.btnAddOplata.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddOplata.Image = My.Resources.Resources.img_Add_16x16
        Me.btnAddOplata.Location = New System.Drawing.Point(803, 3)
        Me.btnAddOplata.Name = "btnAddOplata"
        Me.btnAddOplata.Size = New System.Drawing.Size(32, 23)
        Me.btnAddOplata.TabIndex = 47
        Me.btnAddOplata.UseVisualStyleBackColor = False
        '
        'gridOplata
        '
        Me.gridOplata.AllowUserToAddRows = False
        Me.gridOplata.AllowUserToChooseRows = True
        Me.gridOplata.AllowUserToDeleteRows = False
        Me.gridOplata.AllowUserToOrderColumns = True
        Me.gridOplata.AllowUserToResizeRows = False
        DataGridViewCellStyle196.BackColor = System.Drawing.Color.LightGray
        Me.gridOplata.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle196
        Me.gridOplata.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridOplata.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle197.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle197.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle197.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle197.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle197.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle197.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle197.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle197
        Me.gridOplata.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridOplata.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.OPLATA_TYPE, Me.OPL_ID, Me.D_REFER, Me.DIRECTION, Me.KODOP, Me.VALP, Me.SUMP, Me.VALK, Me.SUMK, Me.OPLATA_VBK_KODS, Me.KOR, Me.N_KOR, Me.KODS_IN_BANK, Me.PR_PRED_DOC, Me.OPL_PRIM, Me.KOD_VAL, Me.OPLATA_VBK_REGNB, Me.TYPE, Me.TYPE_99010, Me.DKOR, Me.D_AVANS, Me.OPL_U_ISB_ID, Me.PR_CASH})
        Me.gridOplata.ContextMenuOnRows = Me.cntMnuGrid
        DataGridViewCellStyle198.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle198.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle198.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle198.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle198.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle198.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle198.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridOplata.DefaultCellStyle = DataGridViewCellStyle198
        Me.gridOplata.Legend = Nothing
        Me.gridOplata.Location = New System.Drawing.Point(3, 3)
        Me.gridOplata.Name = "gridOplata"
        Me.gridOplata.ReadOnly = True
        DataGridViewCellStyle199.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle199.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle199.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle199.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle199.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle199.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle199.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridOplata.RowHeadersDefaultCellStyle = DataGridViewCellStyle199
        Me.gridOplata.RowHeadersWidth = 35
        Me.gridOplata.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle200.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridOplata.RowsDefaultCellStyle = DataGridViewCellStyle200
        Me.gridOplata.RowsNumbering = True
        Me.gridOplata.RowTemplate.Height = 19
        Me.gridOplata.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridOplata.Size = New System.Drawing.Size(794, 270)
        Me.gridOplata.TabIndex = 1
        '
        'OPLATA_TYPE
        '
        Me.OPLATA_TYPE.AllowUserToSee = False
        Me.OPLATA_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPLATA_TYPE.DataPropertyName = "OPLATA_TYPE"
        DataGridViewCellStyle201.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPLATA_TYPE.DefaultCellStyle = DataGridViewCellStyle201
        Me.OPLATA_TYPE.HeaderText = "OPLATA_TYPE"
        Me.OPLATA_TYPE.IsPrimaryKey = True
        Me.OPLATA_TYPE.Name = "OPLATA_TYPE"
        Me.OPLATA_TYPE.ReadOnly = True
        Me.OPLATA_TYPE.Visible = False
        '
        'OPL_ID
        '
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle202.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle202
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        Me.OPL_ID.Width = 107
        '
        'D_REFER
        '
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle203.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle203.Format = "dd.MM.yyyy"
        DataGridViewCellStyle203.NullValue = Nothing
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle203
        Me.D_REFER.HeaderText = "Дата операции"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 112
        '
        'DIRECTION
        '
        Me.DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle204.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DIRECTION.DefaultCellStyle = DataGridViewCellStyle204
        Me.DIRECTION.HeaderText = "Признак платежа"
        Me.DIRECTION.Name = "DIRECTION"
        Me.DIRECTION.ReadOnly = True
        Me.DIRECTION.Width = 125
        '
        'KODOP
        '
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle205.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle205
        Me.KODOP.HeaderText = "Код вида валютной операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 138
        '
        'VALP
        '
        Me.VALP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.VALP.DataPropertyName = "VALP"
        DataGridViewCellStyle206.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VALP.DefaultCellStyle = DataGridViewCellStyle206
        Me.VALP.HeaderText = "Код валюты платежа"
        Me.VALP.Name = "VALP"
        Me.VALP.ReadOnly = True
        Me.VALP.Width = 98
        '
        'SUMP
        '
        Me.SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
    End Sub

End Class
