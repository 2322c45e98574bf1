Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows
    'Для ее изменения используйте конструктор форм Windows.  
    'Не создавайте изменения в коде с помощью редактора кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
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
        GridViewTextBoxColumn12.DataPropertyName = "SUM_IZM_VALK_MINUS"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle73.Format = "N2"
        GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle73
        GridViewTextBoxColumn12.HeaderText = "Уменьшение (списание) текущей задолженности в ""старой"" валюте в случае изменения ко" &
    "да валюты цены кредитного договора"
        GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        GridViewTextBoxColumn12.ReadOnly = True
        GridViewTextBoxColumn12.Width = 140
        GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        GridViewTextBoxColumn13.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        GridViewTextBoxColumn13.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        GridViewTextBoxColumn13.DataPropertyName = "SUM_OPL_G3"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.Format = "N2"
        GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle74
        GridViewTextBoxColumn13.HeaderText = "Сумма денежных средств, полученных (предоставленных) по кредиту (займу)"
        GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.Width = 140
        GridViewTextBoxColumn31.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        GridViewTextBoxColumn31.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        GridViewTextBoxColumn31.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        GridViewTextBoxColumn31.DataPropertyName = "SUM_OPL_G4"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle75.Format = "N2"
        GridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle75
        GridViewTextBoxColumn31.HeaderText = "Сумма денежных средств, переведенных (зачисленных) в счёт погашения основного д" &
    "олга"
        GridViewTextBoxColumn31.Name = "GridViewTextBoxColumn31"
        GridViewTextBoxColumn31.ReadOnly = True
        GridViewTextBoxColumn31.Width = 140
        GridViewTextBoxColumn32.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        GridViewTextBoxColumn32.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        GridViewTextBoxColumn32.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        GridViewTextBoxColumn32.DataPropertyName = "SUM_PD_G5"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.Format = "N2"
        GridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle76
        GridViewTextBoxColumn32.HeaderText = "Сумма уменьшения задолженности по основному долгу по иным основаниям"
        GridViewTextBoxColumn32.Name = "GridViewTextBoxColumn32"
        GridViewTextBoxColumn32.ReadOnly = True
        GridViewTextBoxColumn32.Width = 140
        GridViewTextBoxColumn33.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        GridViewTextBoxColumn33.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        GridViewTextBoxColumn33.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        GridViewTextBoxColumn33.DataPropertyName = "SUM_PD_G6"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.Format = "N2"
        GridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle77
        GridViewTextBoxColumn33.HeaderText = "Сумма увеличения задолженности по основному долгу по иным основаниям"
        GridViewTextBoxColumn33.Name = "GridViewTextBoxColumn33"
        GridViewTextBoxColumn33.ReadOnly = True
        GridViewTextBoxColumn33.Width = 140
        Column1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Column1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Column1.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Numeric
        Column1.DataPropertyName = "SUM_ZADOL"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.Format = "N2"
        Column1.DefaultCellStyle = DataGridViewCellStyle78
        Column1.HeaderText = "Задолженность по основному долгу"
        Column1.Name = "Column1"
        Column1.ReadOnly = True
        Column1.Width = 140
        Me.tabDopInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDopInfo.Controls.Add(Me.GroupBox2)
        Me.tabDopInfo.Controls.Add(Me.chkPRIZ_NOT_USE)
        Me.tabDopInfo.Controls.Add(Me.GroupBox11)
        Me.tabDopInfo.Controls.Add(Me.LbForFocus_7)
        Me.tabDopInfo.Controls.Add(Me.GroupBox1)
        Me.tabDopInfo.Location = New System.Drawing.Point(4, 217)
        Me.tabDopInfo.Name = "tabDopInfo"
        Me.tabDopInfo.Size = New System.Drawing.Size(840, 277)
        Me.tabDopInfo.TabIndex = 6
        Me.tabDopInfo.Text = "Дополнительная (справочная) информация"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.tbDATE_DOC_PRED)
        Me.GroupBox2.Controls.Add(Me.cmbTYPE_DOC_PRED)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(3, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(830, 57)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Способ и дата представления резидентом документов для принятия на учет (принятие " &
    "на обслуживание, внесения изменений в учетную информацию, снятия с учета) кредит" &
    "ного договора"
        '
        'tbDATE_DOC_PRED
        '
        Me.tbDATE_DOC_PRED.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(736, 30)
        Me.tbDATE_DOC_PRED.MaxLength = 10
        Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
        Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(88, 20)
        Me.tbDATE_DOC_PRED.TabIndex = 4
        '
        'cmbTYPE_DOC_PRED
        '
        Me.cmbTYPE_DOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"", "1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде"})
        Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(6, 30)
        Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
        Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(724, 21)
        Me.cmbTYPE_DOC_PRED.TabIndex = 3
        '
        'chkPRIZ_NOT_USE
        '
        Me.chkPRIZ_NOT_USE.AutoSize = True
        Me.chkPRIZ_NOT_USE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_NOT_USE.ForeColor = System.Drawing.Color.DimGray
        Me.chkPRIZ_NOT_USE.Location = New System.Drawing.Point(4, 4)
        Me.chkPRIZ_NOT_USE.Name = "chkPRIZ_NOT_USE"
        Me.chkPRIZ_NOT_USE.Size = New System.Drawing.Size(576, 17)
        Me.chkPRIZ_NOT_USE.TabIndex = 1
        Me.chkPRIZ_NOT_USE.TabStop = False
        Me.chkPRIZ_NOT_USE.Text = "Учтённый договор не используется. Есть другой (более новый) экземпляр договора, п" &
    "оставленный на учёт"
        Me.chkPRIZ_NOT_USE.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.tbU_ISB_ID)
        Me.GroupBox11.Controls.Add(Me.Label70)
        Me.GroupBox11.Controls.Add(Me.Label71)
        Me.GroupBox11.Controls.Add(Me.Label72)
        Me.GroupBox11.Controls.Add(Me.tbD_LOAD)
        Me.GroupBox11.Controls.Add(Me.tbD_AUTHORISE)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(3, 165)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(830, 75)
        Me.GroupBox11.TabIndex = 8
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Загрузка информации из информационной системы Банка"
        '
        'tbU_ISB_ID
        '
        Me.tbU_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbU_ISB_ID.Location = New System.Drawing.Point(212, 44)
        Me.tbU_ISB_ID.MaxLength = 40
        Me.tbU_ISB_ID.Name = "tbU_ISB_ID"
        Me.tbU_ISB_ID.Size = New System.Drawing.Size(333, 20)
        Me.tbU_ISB_ID.TabIndex = 11
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Silver
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(8, 44)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(198, 20)
        Me.Label70.TabIndex = 85
        Me.Label70.Text = "Уникальный идентификатор"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.Silver
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(352, 17)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(193, 20)
        Me.Label71.TabIndex = 76
        Me.Label71.Text = "Дата и время авторизации"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Silver
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(8, 17)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(198, 20)
        Me.Label72.TabIndex = 75
        Me.Label72.Text = "Дата и время загрузки"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_LOAD
        '
        Me.tbD_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_LOAD.Location = New System.Drawing.Point(212, 17)
        Me.tbD_LOAD.MaxLength = 10
        Me.tbD_LOAD.Name = "tbD_LOAD"
        Me.tbD_LOAD.ReadOnly = True
        Me.tbD_LOAD.Size = New System.Drawing.Size(134, 20)
        Me.tbD_LOAD.TabIndex = 9
        Me.tbD_LOAD.TabStop = False
        '
        'tbD_AUTHORISE
        '
        Me.tbD_AUTHORISE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_AUTHORISE.Location = New System.Drawing.Point(551, 17)
        Me.tbD_AUTHORISE.MaxLength = 10
        Me.tbD_AUTHORISE.Name = "tbD_AUTHORISE"
        Me.tbD_AUTHORISE.ReadOnly = True
        Me.tbD_AUTHORISE.Size = New System.Drawing.Size(134, 20)
        Me.tbD_AUTHORISE.TabIndex = 10
        Me.tbD_AUTHORISE.TabStop = False
        '
        'LbForFocus_7
        '
        Me.LbForFocus_7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbForFocus_7.BackColor = System.Drawing.SystemColors.Control
        Me.LbForFocus_7.Location = New System.Drawing.Point(295, 355)
        Me.LbForFocus_7.Name = "LbForFocus_7"
        Me.LbForFocus_7.Size = New System.Drawing.Size(144, 8)
        Me.LbForFocus_7.TabIndex = 37
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_PROJECT_DOG)
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.tbD_PRED_SIGNED_DOG)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(830, 74)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Информация для выявления нарушений (4498-У)"
        '
        'tbD_PRED_PROJECT_DOG
        '
        Me.tbD_PRED_PROJECT_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_PROJECT_DOG.Location = New System.Drawing.Point(736, 20)
        Me.tbD_PRED_PROJECT_DOG.MaxLength = 10
        Me.tbD_PRED_PROJECT_DOG.Name = "tbD_PRED_PROJECT_DOG"
        Me.tbD_PRED_PROJECT_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_PROJECT_DOG.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.Silver
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(6, 20)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(724, 20)
        Me.Label57.TabIndex = 16
        Me.Label57.Text = "Дата представления проекта договора для постановки на учёт"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_PRED_SIGNED_DOG
        '
        Me.tbD_PRED_SIGNED_DOG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED_SIGNED_DOG.Location = New System.Drawing.Point(736, 47)
        Me.tbD_PRED_SIGNED_DOG.MaxLength = 10
        Me.tbD_PRED_SIGNED_DOG.Name = "tbD_PRED_SIGNED_DOG"
        Me.tbD_PRED_SIGNED_DOG.Size = New System.Drawing.Size(88, 20)
        Me.tbD_PRED_SIGNED_DOG.TabIndex = 7
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Silver
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(6, 47)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(724, 20)
        Me.Label69.TabIndex = 7
        Me.Label69.Text = "Дата представления подписанного договора при постановке кредитного договора на уч" &
    "ёт по проекту договора"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabSignatures
        '
        Me.tabSignatures.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabSignatures.Controls.Add(Me.GroupBox8)
        Me.tabSignatures.Controls.Add(Me.GroupBox7)
        Me.tabSignatures.Controls.Add(Me.GroupBox6)
        Me.tabSignatures.Controls.Add(Me.GroupBox5)
        Me.tabSignatures.Location = New System.Drawing.Point(4, 217)
        Me.tabSignatures.Name = "tabSignatures"
        Me.tabSignatures.Size = New System.Drawing.Size(840, 277)
        Me.tabSignatures.TabIndex = 9
        Me.tabSignatures.Text = "Подписи уполномоченных лиц и особые отметки банка"
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.tbPRIM)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(3, 270)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(830, 41)
        Me.GroupBox8.TabIndex = 25
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Особые отметки банка"
        '
        'tbPRIM
        '
        Me.tbPRIM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM.Location = New System.Drawing.Point(8, 16)
        Me.tbPRIM.MaxLength = 500
        Me.tbPRIM.Name = "tbPRIM"
        Me.tbPRIM.Size = New System.Drawing.Size(816, 20)
        Me.tbPRIM.TabIndex = 22
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.tbDatePodpisiR2)
        Me.GroupBox7.Controls.Add(Me.tbDOLUpolnomR2)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(3, 181)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(830, 87)
        Me.GroupBox7.TabIndex = 24
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomR2.DisplayMember = "FIO"
        Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR2.FormattingEnabled = True
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(104, 14)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(720, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        Me.cmbFIOUpolnomR2.ValueMember = "FIO"
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR2.Location = New System.Drawing.Point(104, 61)
        Me.tbDatePodpisiR2.MaxLength = 10
        Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
        Me.tbDatePodpisiR2.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR2.TabIndex = 9
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(104, 38)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(720, 20)
        Me.tbDOLUpolnomR2.TabIndex = 8
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 61)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(88, 20)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Дата"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 38)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(88, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(88, 21)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.tbDOLUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.GroupBox6.Controls.Add(Me.tbDatePodpisiR1)
        Me.GroupBox6.Controls.Add(Me.Label33)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(3, 92)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(830, 87)
        Me.GroupBox6.TabIndex = 23
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(104, 39)
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(720, 20)
        Me.tbDOLUpolnomR1.TabIndex = 5
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomR1.DisplayMember = "FIO"
        Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR1.FormattingEnabled = True
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(104, 15)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(720, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        Me.cmbFIOUpolnomR1.ValueMember = "FIO"
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(104, 62)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR1.TabIndex = 6
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 62)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Дата"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 21)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 39)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 20)
        Me.Label29.TabIndex = 1
        Me.Label29.Text = "Должность"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbDOLUpolnomB)
        Me.GroupBox5.Controls.Add(Me.cmbFIOUpolnomB)
        Me.GroupBox5.Controls.Add(Me.tbDatePodpisiB)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(830, 87)
        Me.GroupBox5.TabIndex = 22
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(104, 40)
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(720, 20)
        Me.tbDOLUpolnomB.TabIndex = 2
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFIOUpolnomB.DisplayMember = "FIO"
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.FormattingEnabled = True
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(104, 16)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(720, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        Me.cmbFIOUpolnomB.ValueMember = "FIO"
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(104, 63)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiB.TabIndex = 3
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Дата"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 21)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDailyTransfer
        '
        Me.tabDailyTransfer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDailyTransfer.Controls.Add(Me.gbES)
        Me.tabDailyTransfer.Controls.Add(Me.btn4512Rec)
        Me.tabDailyTransfer.Controls.Add(Me.btn4512Clear)
        Me.tabDailyTransfer.Controls.Add(Me.tbPRIM_REC_SEND)
        Me.tabDailyTransfer.Controls.Add(Me.Label64)
        Me.tabDailyTransfer.Controls.Add(Me.tbD_REC_SEND)
        Me.tabDailyTransfer.Controls.Add(Me.Label65)
        Me.tabDailyTransfer.Location = New System.Drawing.Point(4, 217)
        Me.tabDailyTransfer.Name = "tabDailyTransfer"
        Me.tabDailyTransfer.Size = New System.Drawing.Size(840, 277)
        Me.tabDailyTransfer.TabIndex = 12
        Me.tabDailyTransfer.Text = "Электронные сообщения"
        '
        'gbES
        '
        Me.gbES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbES.Controls.Add(Me.gridES)
        Me.gbES.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbES.Location = New System.Drawing.Point(3, 83)
        Me.gbES.Name = "gbES"
        Me.gbES.Size = New System.Drawing.Size(833, 189)
        Me.gbES.TabIndex = 44
        Me.gbES.TabStop = False
        Me.gbES.Text = "Список электронных сообщений, отправленных в ЦБ России"
        '
        'gridES
        '
        Me.gridES.AllowUserToAddRows = False
        Me.gridES.AllowUserToDeleteRows = False
        Me.gridES.AllowUserToOrderColumns = True
        Me.gridES.AllowUserToResizeRows = False
        DataGridViewCellStyle79.BackColor = System.Drawing.Color.LightGray
        Me.gridES.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle79
        Me.gridES.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle80.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle80.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle80.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle80
        Me.gridES.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridES.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DATE_F, Me.ARJFILENAME, Me.PR_KVITOK_NAME, Me.STATUS_CHECK_DESCR, Me.ND, Me.FILE_ID, Me.NPP_ID})
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle81.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridES.DefaultCellStyle = DataGridViewCellStyle81
        Me.gridES.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridES.Legend = Nothing
        Me.gridES.Location = New System.Drawing.Point(3, 16)
        Me.gridES.Name = "gridES"
        Me.gridES.ReadOnly = True
        Me.gridES.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle82.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle82.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridES.RowHeadersDefaultCellStyle = DataGridViewCellStyle82
        Me.gridES.RowHeadersWidth = 45
        Me.gridES.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle83.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridES.RowsDefaultCellStyle = DataGridViewCellStyle83
        Me.gridES.RowsNumbering = True
        Me.gridES.RowTemplate.Height = 19
        Me.gridES.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridES.Size = New System.Drawing.Size(827, 170)
        Me.gridES.TabIndex = 3
        '
        'DATE_F
        '
        Me.DATE_F.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_F.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_F.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.DATE_F.DataPropertyName = "DATE_F"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle84.Format = "dd.MM.yyyy"
        Me.DATE_F.DefaultCellStyle = DataGridViewCellStyle84
        Me.DATE_F.HeaderText = "Дата формирования архивного файла"
        Me.DATE_F.Name = "DATE_F"
        Me.DATE_F.ReadOnly = True
        Me.DATE_F.Width = 150
        '
        'ARJFILENAME
        '
        Me.ARJFILENAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ARJFILENAME.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ARJFILENAME.DefaultCellStyle = DataGridViewCellStyle85
        Me.ARJFILENAME.HeaderText = "Имя архивного файла"
        Me.ARJFILENAME.Name = "ARJFILENAME"
        Me.ARJFILENAME.ReadOnly = True
        Me.ARJFILENAME.Width = 210
        '
        'PR_KVITOK_NAME
        '
        Me.PR_KVITOK_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_KVITOK_NAME.DataPropertyName = "PR_KVITOK_NAME"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PR_KVITOK_NAME.DefaultCellStyle = DataGridViewCellStyle86
        Me.PR_KVITOK_NAME.HeaderText = "Статус архивного файла"
        Me.PR_KVITOK_NAME.Name = "PR_KVITOK_NAME"
        Me.PR_KVITOK_NAME.ReadOnly = True
        Me.PR_KVITOK_NAME.Width = 130
        '
        'STATUS_CHECK_DESCR
        '
        Me.STATUS_CHECK_DESCR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK_DESCR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.STATUS_CHECK_DESCR.DataPropertyName = "STATUS_CHECK_DESCR"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.STATUS_CHECK_DESCR.DefaultCellStyle = DataGridViewCellStyle87
        Me.STATUS_CHECK_DESCR.HeaderText = "Статус ЭС"
        Me.STATUS_CHECK_DESCR.Name = "STATUS_CHECK_DESCR"
        Me.STATUS_CHECK_DESCR.ReadOnly = True
        Me.STATUS_CHECK_DESCR.Width = 200
        '
        'ND
        '
        Me.ND.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ND.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ND.DataPropertyName = "ND"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ND.DefaultCellStyle = DataGridViewCellStyle88
        Me.ND.HeaderText = "Имя файла с ЭС"
        Me.ND.Name = "ND"
        Me.ND.ReadOnly = True
        Me.ND.Width = 250
        '
        'FILE_ID
        '
        Me.FILE_ID.AllowUserToSee = False
        Me.FILE_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FILE_ID.DataPropertyName = "FILE_ID"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.FILE_ID.DefaultCellStyle = DataGridViewCellStyle89
        Me.FILE_ID.HeaderText = "FILE_ID"
        Me.FILE_ID.IsPrimaryKey = True
        Me.FILE_ID.Name = "FILE_ID"
        Me.FILE_ID.ReadOnly = True
        Me.FILE_ID.Visible = False
        '
        'NPP_ID
        '
        Me.NPP_ID.AllowUserToSee = False
        Me.NPP_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NPP_ID.DataPropertyName = "NPP_ID"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.NPP_ID.DefaultCellStyle = DataGridViewCellStyle90
        Me.NPP_ID.HeaderText = "NPP_ID"
        Me.NPP_ID.IsPrimaryKey = True
        Me.NPP_ID.Name = "NPP_ID"
        Me.NPP_ID.ReadOnly = True
        Me.NPP_ID.Visible = False
        '
        'btn4512Rec
        '
        Me.btn4512Rec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512Rec.Location = New System.Drawing.Point(672, 54)
        Me.btn4512Rec.Name = "btn4512Rec"
        Me.btn4512Rec.Size = New System.Drawing.Size(161, 23)
        Me.btn4512Rec.TabIndex = 43
        Me.btn4512Rec.Text = "Рекомендовать к передаче"
        Me.btn4512Rec.UseVisualStyleBackColor = True
        '
        'btn4512Clear
        '
        Me.btn4512Clear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn4512Clear.Location = New System.Drawing.Point(445, 54)
        Me.btn4512Clear.Name = "btn4512Clear"
        Me.btn4512Clear.Size = New System.Drawing.Size(222, 23)
        Me.btn4512Clear.TabIndex = 42
        Me.btn4512Clear.Text = "Очистить информацию о рекомендации"
        Me.btn4512Clear.UseVisualStyleBackColor = True
        '
        'tbPRIM_REC_SEND
        '
        Me.tbPRIM_REC_SEND.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPRIM_REC_SEND.Location = New System.Drawing.Point(274, 28)
        Me.tbPRIM_REC_SEND.MaxLength = 50
        Me.tbPRIM_REC_SEND.Name = "tbPRIM_REC_SEND"
        Me.tbPRIM_REC_SEND.Size = New System.Drawing.Size(559, 20)
        Me.tbPRIM_REC_SEND.TabIndex = 41
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.Silver
        Me.Label64.Location = New System.Drawing.Point(3, 28)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(265, 20)
        Me.Label64.TabIndex = 40
        Me.Label64.Text = "Причина рекомендации"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbD_REC_SEND
        '
        Me.tbD_REC_SEND.Enabled = False
        Me.tbD_REC_SEND.Location = New System.Drawing.Point(274, 3)
        Me.tbD_REC_SEND.MaxLength = 10
        Me.tbD_REC_SEND.Name = "tbD_REC_SEND"
        Me.tbD_REC_SEND.ReadOnly = True
        Me.tbD_REC_SEND.Size = New System.Drawing.Size(121, 20)
        Me.tbD_REC_SEND.TabIndex = 39
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Silver
        Me.Label65.Location = New System.Drawing.Point(3, 3)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(265, 20)
        Me.Label65.TabIndex = 38
        Me.Label65.Text = "Дата последней рекомендации к передаче "
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDailyTransfer_ECopy
        '
        Me.tabDailyTransfer_ECopy.BackColor = System.Drawing.SystemColors.Control
        Me.tabDailyTransfer_ECopy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabDailyTransfer_ECopy.Controls.Add(Me.GroupBox4)
        Me.tabDailyTransfer_ECopy.Location = New System.Drawing.Point(4, 217)
        Me.tabDailyTransfer_ECopy.Name = "tabDailyTransfer_ECopy"
        Me.tabDailyTransfer_ECopy.Size = New System.Drawing.Size(840, 277)
        Me.tabDailyTransfer_ECopy.TabIndex = 19
        Me.tabDailyTransfer_ECopy.Text = "Электронные копии"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.gridEC)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(838, 275)
        Me.GroupBox4.TabIndex = 45
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Список электронных копий, отправленных в ЦБ России"
        '
        'gridEC
        '
        Me.gridEC.AllowUserToAddRows = False
        Me.gridEC.AllowUserToDeleteRows = False
        Me.gridEC.AllowUserToOrderColumns = True
        Me.gridEC.AllowUserToResizeRows = False
        DataGridViewCellStyle91.BackColor = System.Drawing.Color.LightGray
        Me.gridEC.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle91
        Me.gridEC.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle92.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle92.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle92.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle92.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle92.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle92
        Me.gridEC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridEC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn1, Me.GridViewTextBoxColumn3, Me.GridViewTextBoxColumn4, Me.GridViewTextBoxColumn5, Me.GridViewTextBoxColumn6, Me.GridViewTextBoxColumn7, Me.GridViewTextBoxColumn8})
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle93.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle93.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridEC.DefaultCellStyle = DataGridViewCellStyle93
        Me.gridEC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridEC.Legend = Nothing
        Me.gridEC.Location = New System.Drawing.Point(3, 16)
        Me.gridEC.Name = "gridEC"
        Me.gridEC.ReadOnly = True
        Me.gridEC.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle94.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle94.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle94.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridEC.RowHeadersDefaultCellStyle = DataGridViewCellStyle94
        Me.gridEC.RowHeadersWidth = 45
        Me.gridEC.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle95.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridEC.RowsDefaultCellStyle = DataGridViewCellStyle95
        Me.gridEC.RowsNumbering = True
        Me.gridEC.RowTemplate.Height = 19
        Me.gridEC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridEC.Size = New System.Drawing.Size(832, 256)
        Me.gridEC.TabIndex = 3
        '
        'GridViewTextBoxColumn1
        '
        Me.GridViewTextBoxColumn1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn1.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
        Me.GridViewTextBoxColumn1.DataPropertyName = "DATE_F"
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle96.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle96
        Me.GridViewTextBoxColumn1.HeaderText = "Дата формирования архивного файла"
        Me.GridViewTextBoxColumn1.Name = "GridViewTextBoxColumn1"
        Me.GridViewTextBoxColumn1.ReadOnly = True
        Me.GridViewTextBoxColumn1.Width = 150
        '
        'GridViewTextBoxColumn3
        '
        Me.GridViewTextBoxColumn3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn3.DataPropertyName = "ARJFILENAME"
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle97
        Me.GridViewTextBoxColumn3.HeaderText = "Имя архивного файла"
        Me.GridViewTextBoxColumn3.Name = "GridViewTextBoxColumn3"
        Me.GridViewTextBoxColumn3.ReadOnly = True
        Me.GridViewTextBoxColumn3.Width = 210
        '
        'GridViewTextBoxColumn4
        '
        Me.GridViewTextBoxColumn4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn4.DataPropertyName = "PR_KVITOK_NAME"
        DataGridViewCellStyle98.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle98
        Me.GridViewTextBoxColumn4.HeaderText = "Статус архивного файла"
        Me.GridViewTextBoxColumn4.Name = "GridViewTextBoxColumn4"
        Me.GridViewTextBoxColumn4.ReadOnly = True
        Me.GridViewTextBoxColumn4.Width = 130
        '
        'GridViewTextBoxColumn5
        '
        Me.GridViewTextBoxColumn5.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn5.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn5.DataPropertyName = "STATUS_CHECK_DESCR"
        DataGridViewCellStyle99.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle99
    End Sub

End Class
