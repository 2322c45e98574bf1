Partial Class FrmUK_Credit
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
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
        Dim DataGridViewCellStyle74 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle52.BackColor = System.Drawing.Color.LightGray
        Me.gridPereof.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle52
        Me.gridPereof.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPereof.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridPereof.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle53.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle53.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle53.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle53.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle53.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPereof.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle53
        Me.gridPereof.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPereof.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PEREOF_ID, Me.MOD_ID, Me.N_PS_MOD, Me.D_PS_MOD, Me.D_PRED_PEREOF, Me.N_DOC_PEREOF, Me.D_SIGN_PEREOF, Me.PRIM, Me.PRIZ_PEREOF, Me.PRIZ_D_SIGN_EQ_D_BEGIN, Me.D_END_PREV, Me.D_MOD_EGRUL})
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle54.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle54.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle54.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle54.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle54.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle54.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPereof.DefaultCellStyle = DataGridViewCellStyle54
        Me.gridPereof.Legend = Nothing
        Me.gridPereof.Location = New System.Drawing.Point(3, 3)
        Me.gridPereof.Name = "gridPereof"
        Me.gridPereof.ReadOnly = True
        Me.gridPereof.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle55.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle55.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle55.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle55.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle55.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPereof.RowHeadersDefaultCellStyle = DataGridViewCellStyle55
        Me.gridPereof.RowHeadersVisible = False
        Me.gridPereof.RowHeadersWidth = 50
        Me.gridPereof.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle56.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPereof.RowsDefaultCellStyle = DataGridViewCellStyle56
        Me.gridPereof.RowTemplate.Height = 19
        Me.gridPereof.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPereof.Size = New System.Drawing.Size(792, 270)
        Me.gridPereof.TabIndex = 43
        '
        'tabRI_6
        '
        Me.tabRI_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_6.Controls.Add(Me.tbD_CLOSE_DR)
        Me.tabRI_6.Controls.Add(Me.Label67)
        Me.tabRI_6.Controls.Add(Me.tbN_PS_DR)
        Me.tabRI_6.Controls.Add(Me.Label44)
        Me.tabRI_6.Location = New System.Drawing.Point(4, 217)
        Me.tabRI_6.Name = "tabRI_6"
        Me.tabRI_6.Size = New System.Drawing.Size(840, 277)
        Me.tabRI_6.TabIndex = 5
        Me.tabRI_6.Text = "6. Сведения о ранее присвоенном уникальном номере"
        '
        'tbD_CLOSE_DR
        '
        Me.tbD_CLOSE_DR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CLOSE_DR.Location = New System.Drawing.Point(493, 29)
        Me.tbD_CLOSE_DR.MaxLength = 10
        Me.tbD_CLOSE_DR.Name = "tbD_CLOSE_DR"
        Me.tbD_CLOSE_DR.Size = New System.Drawing.Size(88, 20)
        Me.tbD_CLOSE_DR.TabIndex = 48
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Silver
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label67.Location = New System.Drawing.Point(3, 29)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(484, 20)
        Me.Label67.TabIndex = 96
        Me.Label67.Text = "Дата снятия с учета ранее оформленного УК"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_DR
        '
        Me.tbN_PS_DR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbN_PS_DR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbN_PS_DR.Location = New System.Drawing.Point(493, 5)
        Me.tbN_PS_DR.MaxLength = 22
        Me.tbN_PS_DR.Name = "tbN_PS_DR"
        Me.tbN_PS_DR.Size = New System.Drawing.Size(342, 20)
        Me.tbN_PS_DR.TabIndex = 47
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.Silver
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label44.Location = New System.Drawing.Point(3, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(484, 20)
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "6. Сведения о ранее присвоенном кредитному договору уникальном номере"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabRI_7_1_2
        '
        Me.tabRI_7_1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_7_1_2.Controls.Add(Me.tbF2_R8_2)
        Me.tabRI_7_1_2.Controls.Add(Me.Label85)
        Me.tabRI_7_1_2.Controls.Add(Me.tbF2_R61_G4)
        Me.tabRI_7_1_2.Controls.Add(Me.Label53)
        Me.tabRI_7_1_2.Controls.Add(Me.tbF2_R61_G3)
        Me.tabRI_7_1_2.Controls.Add(Me.Label52)
        Me.tabRI_7_1_2.Controls.Add(Me.cmbF2_R61_G2)
        Me.tabRI_7_1_2.Controls.Add(Me.Label51)
        Me.tabRI_7_1_2.Controls.Add(Me.tbF2_R61_G1)
        Me.tabRI_7_1_2.Controls.Add(Me.Label50)
        Me.tabRI_7_1_2.Controls.Add(Me.Label55)
        Me.tabRI_7_1_2.Location = New System.Drawing.Point(4, 217)
        Me.tabRI_7_1_2.Name = "tabRI_7_1_2"
        Me.tabRI_7_1_2.Size = New System.Drawing.Size(840, 277)
        Me.tabRI_7_1_2.TabIndex = 16
        Me.tabRI_7_1_2.Text = "7.1. / 7.2. Процентные и иные платежи"
        '
        'tbF2_R8_2
        '
        Me.tbF2_R8_2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R8_2.Location = New System.Drawing.Point(4, 223)
        Me.tbF2_R8_2.MaxLength = 3000
        Me.tbF2_R8_2.Multiline = True
        Me.tbF2_R8_2.Name = "tbF2_R8_2"
        Me.tbF2_R8_2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbF2_R8_2.Size = New System.Drawing.Size(831, 193)
        Me.tbF2_R8_2.TabIndex = 21
        '
        'Label85
        '
        Me.Label85.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label85.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label85.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(4, 185)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(831, 32)
        Me.Label85.TabIndex = 20
        Me.Label85.Text = "7.2. Иные платежи, предусмотренные кредитным договором " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(за исключением платежей по возврату ос" & _
    "новного долга и процентных платежей, указанных в пункте 7.1)"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbF2_R61_G4
        '
        Me.tbF2_R61_G4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G4.Location = New System.Drawing.Point(366, 144)
        Me.tbF2_R61_G4.MaxLength = 250
        Me.tbF2_R61_G4.Name = "tbF2_R61_G4"
        Me.tbF2_R61_G4.Size = New System.Drawing.Size(469, 20)
        Me.tbF2_R61_G4.TabIndex = 19
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Silver
        Me.Label53.Location = New System.Drawing.Point(12, 144)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(348, 32)
        Me.Label53.TabIndex = 18
        Me.Label53.Text = "Размер процентной надбавки (дополнительных платежей) к базовой процентной ставке," &
    " % годовых"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R61_G3
        '
        Me.tbF2_R61_G3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G3.Location = New System.Drawing.Point(12, 119)
        Me.tbF2_R61_G3.MaxLength = 3000
        Me.tbF2_R61_G3.Name = "tbF2_R61_G3"
        Me.tbF2_R61_G3.Size = New System.Drawing.Size(823, 20)
        Me.tbF2_R61_G3.TabIndex = 17
        '
        'Label52
        '
        Me.Label52.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.Silver
        Me.Label52.Location = New System.Drawing.Point(12, 94)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(823, 20)
        Me.Label52.TabIndex = 16
        Me.Label52.Text = "Другие методы определения процентной ставки"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbF2_R61_G2
        '
        Me.cmbF2_R61_G2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbF2_R61_G2.Location = New System.Drawing.Point(366, 69)
        Me.cmbF2_R61_G2.MaxLength = 6
        Me.cmbF2_R61_G2.Name = "cmbF2_R61_G2"
        Me.cmbF2_R61_G2.Size = New System.Drawing.Size(469, 21)
        Me.cmbF2_R61_G2.TabIndex = 15
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.Silver
        Me.Label51.Location = New System.Drawing.Point(12, 69)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(348, 21)
        Me.Label51.TabIndex = 14
        Me.Label51.Text = "Код ставки ЛИБОР"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R61_G1
        '
        Me.tbF2_R61_G1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbF2_R61_G1.Location = New System.Drawing.Point(366, 44)
        Me.tbF2_R61_G1.MaxLength = 250
        Me.tbF2_R61_G1.Name = "tbF2_R61_G1"
        Me.tbF2_R61_G1.Size = New System.Drawing.Size(469, 20)
        Me.tbF2_R61_G1.TabIndex = 13
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Silver
        Me.Label50.Location = New System.Drawing.Point(12, 44)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(348, 20)
        Me.Label50.TabIndex = 12
        Me.Label50.Text = "Фиксированный размер процентной ставки, % годовых"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(4, 4)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(831, 32)
        Me.Label55.TabIndex = 11
        Me.Label55.Text = "7.1. Процентные платежи, предусмотренные кредитным договором " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(за исключением плат" & _
    "ежей по возврату основного долга)"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabRI_7_3
        '
        Me.tabRI_7_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_7_3.Controls.Add(Me.cmbINITIAL_DEBT_KOD)
        Me.tabRI_7_3.Controls.Add(Me.tbINITIAL_DEBT_REGNB2)
        Me.tabRI_7_3.Controls.Add(Me.tbINITIAL_DEBT_REGNB1)
        Me.tabRI_7_3.Controls.Add(Me.Label78)
        Me.tabRI_7_3.Controls.Add(Me.tbINITIAL_DEBT_N_PS)
        Me.tabRI_7_3.Controls.Add(Me.Label77)
        Me.tabRI_7_3.Controls.Add(Me.Label76)
        Me.tabRI_7_3.Controls.Add(Me.Label75)
        Me.tabRI_7_3.Controls.Add(Me.tbF2_R62_G3_DATE)
        Me.tabRI_7_3.Controls.Add(Me.Label89)
        Me.tabRI_7_3.Controls.Add(Me.cmbF2_R62_G1)
        Me.tabRI_7_3.Controls.Add(Me.tbF2_R62_G2)
        Me.tabRI_7_3.Controls.Add(Me.Label56)
        Me.tabRI_7_3.Controls.Add(Me.tbNAMEV)
        Me.tabRI_7_3.Controls.Add(Me.Label59)
        Me.tabRI_7_3.Location = New System.Drawing.Point(4, 217)
        Me.tabRI_7_3.Name = "tabRI_7_3"
        Me.tabRI_7_3.Size = New System.Drawing.Size(840, 277)
        Me.tabRI_7_3.TabIndex = 15
        Me.tabRI_7_3.Text = "7.3. Сумма начальной задолженности"
        '
        'cmbINITIAL_DEBT_KOD
        '
        Me.cmbINITIAL_DEBT_KOD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbINITIAL_DEBT_KOD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbINITIAL_DEBT_KOD.FormattingEnabled = True
        Me.cmbINITIAL_DEBT_KOD.Location = New System.Drawing.Point(323, 83)
        Me.cmbINITIAL_DEBT_KOD.Name = "cmbINITIAL_DEBT_KOD"
        Me.cmbINITIAL_DEBT_KOD.Size = New System.Drawing.Size(512, 21)
        Me.cmbINITIAL_DEBT_KOD.TabIndex = 46
        '
        'tbINITIAL_DEBT_REGNB2
        '
        Me.tbINITIAL_DEBT_REGNB2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINITIAL_DEBT_REGNB2.Location = New System.Drawing.Point(619, 107)
        Me.tbINITIAL_DEBT_REGNB2.MaxLength = 4
        Me.tbINITIAL_DEBT_REGNB2.Name = "tbINITIAL_DEBT_REGNB2"
        Me.tbINITIAL_DEBT_REGNB2.Size = New System.Drawing.Size(55, 20)
        Me.tbINITIAL_DEBT_REGNB2.TabIndex = 48
        '
        'tbINITIAL_DEBT_REGNB1
        '
        Me.tbINITIAL_DEBT_REGNB1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINITIAL_DEBT_REGNB1.Location = New System.Drawing.Point(538, 107)
        Me.tbINITIAL_DEBT_REGNB1.MaxLength = 4
        Me.tbINITIAL_DEBT_REGNB1.Name = "tbINITIAL_DEBT_REGNB1"
        Me.tbINITIAL_DEBT_REGNB1.Size = New System.Drawing.Size(55, 20)
        Me.tbINITIAL_DEBT_REGNB1.TabIndex = 47
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label78.Location = New System.Drawing.Point(598, 107)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(16, 24)
        Me.Label78.TabIndex = 205
        Me.Label78.Text = "/"
        '
        'tbINITIAL_DEBT_N_PS
        '
        Me.tbINITIAL_DEBT_N_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbINITIAL_DEBT_N_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbINITIAL_DEBT_N_PS.Location = New System.Drawing.Point(538, 131)
        Me.tbINITIAL_DEBT_N_PS.MaxLength = 300
        Me.tbINITIAL_DEBT_N_PS.Name = "tbINITIAL_DEBT_N_PS"
        Me.tbINITIAL_DEBT_N_PS.Size = New System.Drawing.Size(297, 20)
        Me.tbINITIAL_DEBT_N_PS.TabIndex = 49
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.Silver
        Me.Label77.Location = New System.Drawing.Point(3, 83)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(312, 20)
        Me.Label77.TabIndex = 51
        Me.Label77.Text = "Код основания возникновения задолженности"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.Silver
        Me.Label76.Location = New System.Drawing.Point(2, 107)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(528, 20)
        Me.Label76.TabIndex = 50
        Me.Label76.Text = "Регистрационный номер уполномоченного банка/филиала уполномоченного банка "
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Silver
        Me.Label75.Location = New System.Drawing.Point(2, 131)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(528, 20)
        Me.Label75.TabIndex = 49
        Me.Label75.Text = "Уникальный номер контракта (кредитного договора)"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbF2_R62_G3_DATE
        '
        Me.tbF2_R62_G3_DATE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF2_R62_G3_DATE.Location = New System.Drawing.Point(538, 58)
        Me.tbF2_R62_G3_DATE.MaxLength = 10
        Me.tbF2_R62_G3_DATE.Name = "tbF2_R62_G3_DATE"
        Me.tbF2_R62_G3_DATE.Size = New System.Drawing.Size(96, 20)
        Me.tbF2_R62_G3_DATE.TabIndex = 45
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.Silver
        Me.Label89.Location = New System.Drawing.Point(3, 58)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(528, 20)
        Me.Label89.TabIndex = 48
        Me.Label89.Text = "Дата, по состоянию на которую указывается задолженность по основному долгу"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbF2_R62_G1
        '
        Me.cmbF2_R62_G1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbF2_R62_G1.Location = New System.Drawing.Point(227, 9)
        Me.cmbF2_R62_G1.MaxLength = 3
        Me.cmbF2_R62_G1.Name = "cmbF2_R62_G1"
        Me.cmbF2_R62_G1.Size = New System.Drawing.Size(88, 21)
        Me.cmbF2_R62_G1.TabIndex = 42
        '
        'tbF2_R62_G2
        '
        Me.tbF2_R62_G2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbF2_R62_G2.Location = New System.Drawing.Point(227, 34)
        Me.tbF2_R62_G2.MaxLength = 20
        Me.tbF2_R62_G2.Name = "tbF2_R62_G2"
        Me.tbF2_R62_G2.Size = New System.Drawing.Size(166, 20)
        Me.tbF2_R62_G2.TabIndex = 44
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.Silver
        Me.Label56.Location = New System.Drawing.Point(3, 34)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(218, 20)
        Me.Label56.TabIndex = 47
        Me.Label56.Text = "Сумма"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNAMEV
        '
        Me.tbNAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNAMEV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbNAMEV.Location = New System.Drawing.Point(323, 9)
        Me.tbNAMEV.Name = "tbNAMEV"
        Me.tbNAMEV.ReadOnly = True
        Me.tbNAMEV.Size = New System.Drawing.Size(512, 20)
        Me.tbNAMEV.TabIndex = 43
        Me.tbNAMEV.TabStop = False
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.Color.Silver
        Me.Label59.Location = New System.Drawing.Point(3, 9)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(218, 21)
        Me.Label59.TabIndex = 46
        Me.Label59.Text = "Код и наименование валюты цены"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabRI_8_1_2
        '
        Me.tabRI_8_1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_8_1_2.Controls.Add(Me.btnGrafEdit)
        Me.tabRI_8_1_2.Controls.Add(Me.btnGrafRemove)
        Me.tabRI_8_1_2.Controls.Add(Me.btnGrafAdd)
        Me.tabRI_8_1_2.Controls.Add(Me.gridGrafVozvr)
        Me.tabRI_8_1_2.Controls.Add(Me.chkF2_R9_1_2)
        Me.tabRI_8_1_2.Controls.Add(Me.chkF2_R9_1_1)
        Me.tabRI_8_1_2.Controls.Add(Me.Label58)
        Me.tabRI_8_1_2.Controls.Add(Me.Label63)
        Me.tabRI_8_1_2.Location = New System.Drawing.Point(4, 217)
        Me.tabRI_8_1_2.Name = "tabRI_8_1_2"
        Me.tabRI_8_1_2.Size = New System.Drawing.Size(840, 277)
        Me.tabRI_8_1_2.TabIndex = 13
        Me.tabRI_8_1_2.Text = "8.1. / 8.2. График платежей"
        '
        'btnGrafEdit
        '
        Me.btnGrafEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrafEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnGrafEdit.Enabled = False
        Me.btnGrafEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnGrafEdit.Location = New System.Drawing.Point(803, 101)
        Me.btnGrafEdit.Name = "btnGrafEdit"
        Me.btnGrafEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnGrafEdit.TabIndex = 51
        Me.btnGrafEdit.UseVisualStyleBackColor = False
        '
        'btnGrafRemove
        '
        Me.btnGrafRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrafRemove.Enabled = False
        Me.btnGrafRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnGrafRemove.Location = New System.Drawing.Point(803, 130)
        Me.btnGrafRemove.Name = "btnGrafRemove"
        Me.btnGrafRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnGrafRemove.TabIndex = 52
        Me.btnGrafRemove.UseVisualStyleBackColor = True
        '
        'btnGrafAdd
        '
        Me.btnGrafAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGrafAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnGrafAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGrafAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnGrafAdd.Location = New System.Drawing.Point(803, 72)
        Me.btnGrafAdd.Name = "btnGrafAdd"
        Me.btnGrafAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnGrafAdd.TabIndex = 50
        Me.btnGrafAdd.UseVisualStyleBackColor = False
        '
        'gridGrafVozvr
        '
        Me.gridGrafVozvr.AllowUserToAddRows = False
        Me.gridGrafVozvr.AllowUserToDeleteRows = False
        Me.gridGrafVozvr.AllowUserToOrderColumns = True
        Me.gridGrafVozvr.AllowUserToResizeRows = False
        DataGridViewCellStyle57.BackColor = System.Drawing.Color.LightGray
        Me.gridGrafVozvr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle57
        Me.gridGrafVozvr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridGrafVozvr.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle58.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle58.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle58.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle58.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle58.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle58.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridGrafVozvr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle58
        Me.gridGrafVozvr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridGrafVozvr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GRAF_ID, Me.GRAF_VALK, Me.D_VOZV, Me.SUM_VOZV, Me.D_PROC, Me.SUM_PROC, Me.OS_USL, Me.GRAF_UNI_ID, Me.GRAF_MIGRATE_SURROGAT})
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle59.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle59.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle59.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle59.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle59.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle59.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridGrafVozvr.DefaultCellStyle = DataGridViewCellStyle59
        Me.gridGrafVozvr.Legend = Nothing
        Me.gridGrafVozvr.Location = New System.Drawing.Point(3, 72)
        Me.gridGrafVozvr.Name = "gridGrafVozvr"
        Me.gridGrafVozvr.ReadOnly = True
        Me.gridGrafVozvr.ResetSettinsOnVersion = "16.0"
        Me.gridGrafVozvr.RowHeadersWidth = 35
        Me.gridGrafVozvr.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle60.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridGrafVozvr.RowsDefaultCellStyle = DataGridViewCellStyle60
        Me.gridGrafVozvr.RowsNumbering = True
        Me.gridGrafVozvr.RowTemplate.Height = 19
        Me.gridGrafVozvr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridGrafVozvr.Size = New System.Drawing.Size(794, 201)
        Me.gridGrafVozvr.TabIndex = 42
        '
        'GRAF_ID
        '
        Me.GRAF_ID.AllowUserToSee = False
        Me.GRAF_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GRAF_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GRAF_ID.DataPropertyName = "GRAF_ID"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GRAF_ID.DefaultCellStyle = DataGridViewCellStyle61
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
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_VALK.DefaultCellStyle = DataGridViewCellStyle62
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
        Me.D_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.GridDateStyle
        Me.D_VOZV.DataPropertyName = "D_VOZV"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.Format = "dd.MM.yyyy"
        Me.D_VOZV.DefaultCellStyle = DataGridViewCellStyle63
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
        Me.SUM_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberStyle
        Me.SUM_VOZV.DataPropertyName = "SUM_VOZV"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle64.Format = "N2"
        Me.SUM_VOZV.DefaultCellStyle = DataGridViewCellStyle64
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
        Me.D_PROC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.GridDateStyle
        Me.D_PROC.DataPropertyName = "D_PROC"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle65.Format = "dd.MM.yyyy"
        Me.D_PROC.DefaultCellStyle = DataGridViewCellStyle65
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
        Me.SUM_PROC.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumberStyle
        Me.SUM_PROC.DataPropertyName = "SUM_PROC"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Format = "N2"
        Me.SUM_PROC.DefaultCellStyle = DataGridViewCellStyle66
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
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OS_USL.DefaultCellStyle = DataGridViewCellStyle67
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
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_UNI_ID.DefaultCellStyle = DataGridViewCellStyle68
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
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GRAF_MIGRATE_SURROGAT.DefaultCellStyle = DataGridViewCellStyle69
        Me.GRAF_MIGRATE_SURROGAT.HeaderText = "MIGRATE_SURROGAT"
        Me.GRAF_MIGRATE_SURROGAT.Name = "GRAF_MIGRATE_SURROGAT"
        Me.GRAF_MIGRATE_SURROGAT.ReadOnly = True
        Me.GRAF_MIGRATE_SURROGAT.Visible = False
        '
        'chkF2_R9_1_2
        '
        Me.chkF2_R9_1_2.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R9_1_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R9_1_2.Location = New System.Drawing.Point(344, 22)
        Me.chkF2_R9_1_2.Name = "chkF2_R9_1_2"
        Me.chkF2_R9_1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkF2_R9_1_2.Size = New System.Drawing.Size(294, 20)
        Me.chkF2_R9_1_2.TabIndex = 41
        Me.chkF2_R9_1_2.Text = "8.1.2. Оценочные данные"
        Me.chkF2_R9_1_2.UseVisualStyleBackColor = False
        '
        'chkF2_R9_1_1
        '
        Me.chkF2_R9_1_1.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R9_1_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R9_1_1.Location = New System.Drawing.Point(12, 22)
        Me.chkF2_R9_1_1.Name = "chkF2_R9_1_1"
        Me.chkF2_R9_1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkF2_R9_1_1.Size = New System.Drawing.Size(294, 20)
        Me.chkF2_R9_1_1.TabIndex = 40
        Me.chkF2_R9_1_1.Text = "8.1.1. Сведения из кредитного договора"
        Me.chkF2_R9_1_1.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(3, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(832, 19)
        Me.Label58.TabIndex = 39
        Me.Label58.Text = "8.1. Основания заполнения подпункта 8.2"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(3, 50)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(832, 19)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "8.2. Описание графика платежей по возврату основного долга и процентных платежей"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabRI_8_3_4
        '
        Me.tabRI_8_3_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_8_3_4.Controls.Add(Me.tbF2_R67_SUM)
        Me.tabRI_8_3_4.Controls.Add(Me.Label45)
        Me.tabRI_8_3_4.Controls.Add(Me.chkF2_R66_INVEST)
        Me.tabRI_8_3_4.Controls.Add(Me.Label66)
        Me.tabRI_8_3_4.Controls.Add(Me.Label46)
        Me.tabRI_8_3_4.Location = New System.Drawing.Point(4, 217)
        Me.tabRI_8_3_4.Name = "tabRI_8_3_4"
        Me.tabRI_8_3_4.Size = New System.Drawing.Size(840, 277)
        Me.tabRI_8_3_4.TabIndex = 18
        Me.tabRI_8_3_4.Text = "8.3. / 8.4. Прямое инвестирование и обеспечение"
        '
        'tbF2_R67_SUM
        '
        Me.tbF2_R67_SUM.Location = New System.Drawing.Point(391, 89)
        Me.tbF2_R67_SUM.MaxLength = 20
        Me.tbF2_R67_SUM.Name = "tbF2_R67_SUM"
        Me.tbF2_R67_SUM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tbF2_R67_SUM.Size = New System.Drawing.Size(146, 20)
        Me.tbF2_R67_SUM.TabIndex = 7
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.Color.Silver
        Me.Label45.Location = New System.Drawing.Point(3, 89)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(378, 20)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Сумма залогового или другого обеспечения"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkF2_R66_INVEST
        '
        Me.chkF2_R66_INVEST.BackColor = System.Drawing.Color.Silver
        Me.chkF2_R66_INVEST.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkF2_R66_INVEST.Location = New System.Drawing.Point(3, 29)
        Me.chkF2_R66_INVEST.Name = "chkF2_R66_INVEST"
        Me.chkF2_R66_INVEST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkF2_R66_INVEST.Size = New System.Drawing.Size(378, 20)
        Me.chkF2_R66_INVEST.TabIndex = 5
        Me.chkF2_R66_INVEST.Text = "Отметка о наличии отношений прямого инвестирования               "
        Me.chkF2_R66_INVEST.UseVisualStyleBackColor = False
        '
        'Label66
        '
        Me.Label66.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label66.Location = New System.Drawing.Point(-1, 58)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(840, 24)
        Me.Label66.TabIndex = 6
        Me.Label66.Text = "8.4. Сумма залогового или другого обеспечения "
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label46.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(-1, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(840, 24)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "8.3. Отметка о наличии отношений прямого инвестирования "
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tabRI_8_5
        '
        Me.tabRI_8_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRI_8_5.Controls.Add(Me.btnZaimEdit)
        Me.tabRI_8_5.Controls.Add(Me.btnZaimRemove)
        Me.tabRI_8_5.Controls.Add(Me.btnZaimAdd)
        Me.tabRI_8_5.Controls.Add(Me.gridZaim)
        Me.tabRI_8_5.Location = New System.Drawing.Point(4, 217)
        Me.tabRI_8_5.Name = "tabRI_8_5"
        Me.tabRI_8_5.Size = New System.Drawing.Size(840, 277)
        Me.tabRI_8_5.TabIndex = 14
        Me.tabRI_8_5.Text = "8.5. Информация о привлечении кредита (займа)"
        '
        'btnZaimEdit
        '
        Me.btnZaimEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZaimEdit.BackColor = System.Drawing.Color.Transparent
        Me.btnZaimEdit.Enabled = False
        Me.btnZaimEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZaimEdit.Image = My.Resources.Resources.img_Edit_16x16
        Me.btnZaimEdit.Location = New System.Drawing.Point(803, 32)
        Me.btnZaimEdit.Name = "btnZaimEdit"
        Me.btnZaimEdit.Size = New System.Drawing.Size(32, 23)
        Me.btnZaimEdit.TabIndex = 70
        Me.btnZaimEdit.UseVisualStyleBackColor = False
        '
        'btnZaimRemove
        '
        Me.btnZaimRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZaimRemove.Enabled = False
        Me.btnZaimRemove.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZaimRemove.Image = My.Resources.Resources.img_Delete_16x16
        Me.btnZaimRemove.Location = New System.Drawing.Point(803, 61)
        Me.btnZaimRemove.Name = "btnZaimRemove"
        Me.btnZaimRemove.Size = New System.Drawing.Size(32, 23)
        Me.btnZaimRemove.TabIndex = 71
        Me.btnZaimRemove.UseVisualStyleBackColor = True
        '
        'btnZaimAdd
        '
        Me.btnZaimAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZaimAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnZaimAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZaimAdd.Image = My.Resources.Resources.img_Add_16x16
        Me.btnZaimAdd.Location = New System.Drawing.Point(803, 3)
        Me.btnZaimAdd.Name = "btnZaimAdd"
        Me.btnZaimAdd.Size = New System.Drawing.Size(32, 23)
        Me.btnZaimAdd.TabIndex = 69
        Me.btnZaimAdd.UseVisualStyleBackColor = False
        '
        'gridZaim
        '
        Me.gridZaim.AllowUserToAddRows = False
        Me.gridZaim.AllowUserToDeleteRows = False
        Me.gridZaim.AllowUserToOrderColumns = True
        Me.gridZaim.AllowUserToResizeRows = False
        DataGridViewCellStyle70.BackColor = System.Drawing.Color.LightGray
        Me.gridZaim.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle70
        Me.gridZaim.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZaim.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.gridZaim.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle71.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle71.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle71.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle71.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle71.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle71.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZaim.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle71
        Me.gridZaim.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZaim.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ZAIM_ID, Me.ZAIM_PARTNER_ID, Me.ZAIM_NAMEP, Me.ZAIM_KODS, Me.ZAIM_VALK, Me.ZAIM_SUMP, Me.ZAIM_SUM_PROC, Me.ZAIM_UNI_ID, Me.ZAIM_MIGRATE_SURROGAT})
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle72.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle72.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle72.ForeColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle72.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle72.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle72.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZaim.DefaultCellStyle = DataGridViewCellStyle72
        Me.gridZaim.Legend = Nothing
        Me.gridZaim.Location = New System.Drawing.Point(3, 3)
        Me.gridZaim.Name = "gridZaim"
        Me.gridZaim.ReadOnly = True
        Me.gridZaim.ResetSettinsOnVersion = "16.0"
        Me.gridZaim.RowHeadersWidth = 50
        Me.gridZaim.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle73.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridZaim.RowsDefaultCellStyle = DataGridViewCellStyle73
        Me.gridZaim.RowsNumbering = True
        Me.gridZaim.RowTemplate.Height = 19
        Me.gridZaim.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZaim.Size = New System.Drawing.Size(794, 270)
        Me.gridZaim.TabIndex = 2
        '
        'ZAIM_ID
        '
        Me.ZAIM_ID.AllowUserToSee = False
        Me.ZAIM_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ZAIM_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_ID.DataPropertyName = "ZAIM_ID"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ZAIM_ID.DefaultCellStyle = DataGridViewCellStyle74
        Me.ZAIM_ID.HeaderText = "ZAIM_ID"
        Me.ZAIM_ID.IsPrimaryKey = True
        Me.ZAIM_ID.Name = "ZAIM_ID"
        Me.ZAIM_ID.ReadOnly = True
        Me.ZAIM_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZAIM_ID.Visible = False
        '
        'ZAIM_PARTNER_ID
        '
        Me.ZAIM_PARTNER_ID.AllowUserToSee = False
        Me.ZAIM_PARTNER_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_PARTNER_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_PARTNER_ID.DataPropertyName = "PARTNER_ID"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_PARTNER_ID.DefaultCellStyle = DataGridViewCellStyle75
        Me.ZAIM_PARTNER_ID.HeaderText = "PARTNER_ID"
        Me.ZAIM_PARTNER_ID.Name = "ZAIM_PARTNER_ID"
        Me.ZAIM_PARTNER_ID.ReadOnly = True
        Me.ZAIM_PARTNER_ID.Visible = False
        '
        'ZAIM_NAMEP
        '
        Me.ZAIM_NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ZAIM_NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ZAIM_NAMEP.DefaultCellStyle = DataGridViewCellStyle76
        Me.ZAIM_NAMEP.FillWeight = 150.0!
        Me.ZAIM_NAMEP.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ZAIM_NAMEP.HeaderText = "Наименование нерезидента"
        Me.ZAIM_NAMEP.Name = "ZAIM_NAMEP"
        Me.ZAIM_NAMEP.ReadOnly = True
        Me.ZAIM_NAMEP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ZAIM_KODS
        '
        Me.ZAIM_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_KODS.DefaultCellStyle = DataGridViewCellStyle77
        Me.ZAIM_KODS.FillWeight = 50.0!
        Me.ZAIM_KODS.HeaderText = "Код страны нерезидента"
        Me.ZAIM_KODS.Name = "ZAIM_KODS"
        Me.ZAIM_KODS.ReadOnly = True
        Me.ZAIM_KODS.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ZAIM_VALK
        '
        Me.ZAIM_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ZAIM_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZAIM_VALK.DefaultCellStyle = DataGridViewCellStyle78
        Me.ZAIM_VALK.FillWeight = 50.0!
        Me.ZAIM_VALK.HeaderText = "Код валюты"
        Me.ZAIM_VALK.Name = "ZAIM_VALK"
        Me.ZAIM_VALK.ReadOnly = True
    End Sub
End Class
