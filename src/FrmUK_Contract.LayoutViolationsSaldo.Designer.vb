Partial Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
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
        Me.II_VALK.HeaderText = "Код валюты контракта"
        Me.II_VALK.Name = "II_VALK"
        Me.II_VALK.ReadOnly = True
        Me.II_VALK.Width = 98
        Me.II_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUMK.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Format = "N2"
        Me.II_SUMK.DefaultCellStyle = DataGridViewCellStyle41
        Me.II_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.II_SUMK.Name = "II_SUMK"
        Me.II_SUMK.ReadOnly = True
        Me.II_SUMK_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_SUMK_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUMK_OZHID.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUMK_OZHID.DataPropertyName = "SUMK_OZHID"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.Format = "N2"
        Me.II_SUMK_OZHID.DefaultCellStyle = DataGridViewCellStyle42
        Me.II_SUMK_OZHID.HeaderText = "Ожидаемая сумма ПД в валюте контракта"
        Me.II_SUMK_OZHID.Name = "II_SUMK_OZHID"
        Me.II_SUMK_OZHID.ReadOnly = True
        Me.II_SUMK_OZHID.Width = 165
        Me.II_PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle43
        Me.II_PRIZ_POST.HeaderText = "Признак поставки"
        Me.II_PRIZ_POST.Name = "II_PRIZ_POST"
        Me.II_PRIZ_POST.ReadOnly = True
        Me.II_PRIZ_POST.Width = 130
        Me.II_D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_D_OZHID.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.II_D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.Format = "dd.MM.yyyy"
        DataGridViewCellStyle44.NullValue = Nothing
        Me.II_D_OZHID.DefaultCellStyle = DataGridViewCellStyle44
        Me.II_D_OZHID.HeaderText = "Ожидаемый срок"
        Me.II_D_OZHID.Name = "II_D_OZHID"
        Me.II_D_OZHID.ReadOnly = True
        Me.II_D_OZHID.Width = 123
        Me.II_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_KOR.DataPropertyName = "KOR"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KOR.DefaultCellStyle = DataGridViewCellStyle45
        Me.II_KOR.HeaderText = "Признак изменения записи"
        Me.II_KOR.Name = "II_KOR"
        Me.II_KOR.ReadOnly = True
        Me.II_KOR.Width = 142
        Me.II_N_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_N_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_N_KOR.DataPropertyName = "N_KOR"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_N_KOR.DefaultCellStyle = DataGridViewCellStyle46
        Me.II_N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.II_N_KOR.Name = "II_N_KOR"
        Me.II_N_KOR.ReadOnly = True
        Me.II_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KODS.DefaultCellStyle = DataGridViewCellStyle47
        Me.II_KODS.HeaderText = "Код страны грузоотправителя (грузополучателя)"
        Me.II_KODS.Name = "II_KODS"
        Me.II_KODS.ReadOnly = True
        Me.II_KODS.Width = 197
        Me.II_PRIM_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.II_PRIM_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PRIM_VBK.DataPropertyName = "PRIM_VBK"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.II_PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle48
        Me.II_PRIM_VBK.HeaderText = "Иная дополнительная информация (примечание)"
        Me.II_PRIM_VBK.Name = "II_PRIM_VBK"
        Me.II_PRIM_VBK.ReadOnly = True
        Me.II_PRIM_VBK.Width = 105
        Me.II_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_REGNB.DefaultCellStyle = DataGridViewCellStyle49
        Me.II_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВБК"
        Me.II_REGNB.Name = "II_REGNB"
        Me.II_REGNB.ReadOnly = True
        Me.II_REGNB.Width = 180
        Me.II_PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle50
        Me.II_PR_NOT_CALC.HeaderText = "Не учитывать в расчёте сальдо"
        Me.II_PR_NOT_CALC.Name = "II_PR_NOT_CALC"
        Me.II_PR_NOT_CALC.ReadOnly = True
        Me.II_PR_NOT_CALC.Width = 164
        Me.II_PR_NOT_SALDO.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_NOT_SALDO.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PR_NOT_SALDO.DataPropertyName = "PR_NOT_SALDO"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_NOT_SALDO.DefaultCellStyle = DataGridViewCellStyle51
        Me.II_PR_NOT_SALDO.HeaderText = "Не использовать в расчёте сальдо, но показывать в ВБК"
        Me.II_PR_NOT_SALDO.Name = "II_PR_NOT_SALDO"
        Me.II_PR_NOT_SALDO.ReadOnly = True
        Me.II_PR_NOT_SALDO.Width = 191
        Me.II_PR_911.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_911.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PR_911.DataPropertyName = "PR_911"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_911.DefaultCellStyle = DataGridViewCellStyle52
        Me.II_PR_911.HeaderText = "Оформление на основании 181-И пункта 8.1.1"
        Me.II_PR_911.Name = "II_PR_911"
        Me.II_PR_911.ReadOnly = True
        Me.II_PR_911.Width = 161
        Me.II_PR_134.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_134.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PR_134.DataPropertyName = "PR_134"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_134.DefaultCellStyle = DataGridViewCellStyle53
        Me.II_PR_134.HeaderText = "Оформление на основании 181-И пункта 11.3"
        Me.II_PR_134.Name = "II_PR_134"
        Me.II_PR_134.ReadOnly = True
        Me.II_PR_134.Width = 161
        Me.II_PR_N_RAZDEL_VBK.AllowUserToSee = False
        Me.II_PR_N_RAZDEL_VBK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_N_RAZDEL_VBK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PR_N_RAZDEL_VBK.DataPropertyName = "PR_N_RAZDEL_VBK"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PR_N_RAZDEL_VBK.DefaultCellStyle = DataGridViewCellStyle54
        Me.II_PR_N_RAZDEL_VBK.HeaderText = "PR_N_RAZDEL_VBK"
        Me.II_PR_N_RAZDEL_VBK.Name = "II_PR_N_RAZDEL_VBK"
        Me.II_PR_N_RAZDEL_VBK.ReadOnly = True
        Me.II_PR_N_RAZDEL_VBK.Visible = False
        Me.II_PRIM_VBK_GR12.AllowUserToSee = False
        Me.II_PRIM_VBK_GR12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PRIM_VBK_GR12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_PRIM_VBK_GR12.DataPropertyName = "PRIM_VBK_GR12"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_PRIM_VBK_GR12.DefaultCellStyle = DataGridViewCellStyle55
        Me.II_PRIM_VBK_GR12.HeaderText = "PRIM_VBK_GR12"
        Me.II_PRIM_VBK_GR12.Name = "II_PRIM_VBK_GR12"
        Me.II_PRIM_VBK_GR12.ReadOnly = True
        Me.II_PRIM_VBK_GR12.Visible = False
        Me.II_DIRECTION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_DIRECTION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_DIRECTION.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_DIRECTION.DefaultCellStyle = DataGridViewCellStyle56
        Me.II_DIRECTION.HeaderText = "Детализация ПД (до 01.10.2012)"
        Me.II_DIRECTION.Name = "II_DIRECTION"
        Me.II_DIRECTION.ReadOnly = True
        Me.II_DIRECTION.Visible = False
        Me.II_DIRECTION.Width = 126
        Me.II_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_DKOR.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.II_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle57.Format = "dd.MM.yyyy"
        DataGridViewCellStyle57.NullValue = Nothing
        Me.II_DKOR.DefaultCellStyle = DataGridViewCellStyle57
        Me.II_DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.II_DKOR.Name = "II_DKOR"
        Me.II_DKOR.ReadOnly = True
        Me.II_DKOR.Visible = False
        Me.II_DKOR.Width = 176
        Me.III_II_U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.III_II_U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.III_II_U_ISB_ID.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.III_II_U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle58
        Me.III_II_U_ISB_ID.HeaderText = "Уникальный идентификатор ПД"
        Me.III_II_U_ISB_ID.Name = "III_II_U_ISB_ID"
        Me.III_II_U_ISB_ID.ReadOnly = True
        Me.III_II_U_ISB_ID.Visible = False
        Me.III_II_U_ISB_ID.Width = 260
        '
        'tabRIV_I
        '
        Me.tabRIV_I.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRIV_I.Controls.Add(Me.gridVIOLATIONS_IV_I)
        Me.tabRIV_I.Location = New System.Drawing.Point(4, 193)
        Me.tabRIV_I.Name = "tabRIV_I"
        Me.tabRIV_I.Size = New System.Drawing.Size(840, 270)
        Me.tabRIV_I.TabIndex = 13
        Me.tabRIV_I.Text = "Подраздел IV.I"
        '
        'gridVIOLATIONS_IV_I
        '
        Me.gridVIOLATIONS_IV_I.AllowUserToAddRows = False
        Me.gridVIOLATIONS_IV_I.AllowUserToDeleteRows = False
        Me.gridVIOLATIONS_IV_I.AllowUserToOrderColumns = True
        Me.gridVIOLATIONS_IV_I.AllowUserToResizeRows = False
        DataGridViewCellStyle59.BackColor = System.Drawing.Color.LightGray
        Me.gridVIOLATIONS_IV_I.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle59
        Me.gridVIOLATIONS_IV_I.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle60.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle60.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle60.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle60.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle60.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle60.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVIOLATIONS_IV_I.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle60
        Me.gridVIOLATIONS_IV_I.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVIOLATIONS_IV_I.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.I_DATE_VIOLATION, Me.I_KOD_VAL, Me.I_SUM_OZHID, Me.I_SUM_IN, Me.I_SUM_ISPOLNEN, Me.I_SUM_VIOLATION, Me.I_DATE_CRT_VIOLATION, Me.I_REGNB, Me.I_DKOR, Me.I_ID, Me.I_SORT_ORDER})
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle61.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle61.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle61.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle61.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle61.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle61.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVIOLATIONS_IV_I.DefaultCellStyle = DataGridViewCellStyle61
        Me.gridVIOLATIONS_IV_I.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVIOLATIONS_IV_I.Legend = Nothing
        Me.gridVIOLATIONS_IV_I.Location = New System.Drawing.Point(0, 0)
        Me.gridVIOLATIONS_IV_I.Name = "gridVIOLATIONS_IV_I"
        Me.gridVIOLATIONS_IV_I.ReadOnly = True
        Me.gridVIOLATIONS_IV_I.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle62.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle62.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle62.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle62.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle62.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVIOLATIONS_IV_I.RowHeadersDefaultCellStyle = DataGridViewCellStyle62
        Me.gridVIOLATIONS_IV_I.RowHeadersWidth = 45
        Me.gridVIOLATIONS_IV_I.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle63.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridVIOLATIONS_IV_I.RowsDefaultCellStyle = DataGridViewCellStyle63
        Me.gridVIOLATIONS_IV_I.RowsNumbering = True
        Me.gridVIOLATIONS_IV_I.RowTemplate.Height = 19
        Me.gridVIOLATIONS_IV_I.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVIOLATIONS_IV_I.Size = New System.Drawing.Size(838, 268)
        Me.gridVIOLATIONS_IV_I.TabIndex = 2
        '
        'I_DATE_VIOLATION
        '
        Me.I_DATE_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.I_DATE_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_DATE_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_DATE_VIOLATION.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.I_DATE_VIOLATION.DataPropertyName = "DATE_VIOLATION"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.Format = "dd.MM.yyyy"
        Me.I_DATE_VIOLATION.DefaultCellStyle = DataGridViewCellStyle64
        Me.I_DATE_VIOLATION.HeaderText = "Дата"
        Me.I_DATE_VIOLATION.Name = "I_DATE_VIOLATION"
        Me.I_DATE_VIOLATION.ReadOnly = True
        Me.I_DATE_VIOLATION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_DATE_VIOLATION.Width = 74
        '
        'I_KOD_VAL
        '
        Me.I_KOD_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.I_KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_KOD_VAL.DefaultCellStyle = DataGridViewCellStyle65
        Me.I_KOD_VAL.HeaderText = "Код валюты контракта"
        Me.I_KOD_VAL.Name = "I_KOD_VAL"
        Me.I_KOD_VAL.ReadOnly = True
        Me.I_KOD_VAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_KOD_VAL.Width = 75
        '
        'I_SUM_OZHID
        '
        Me.I_SUM_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.I_SUM_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_SUM_OZHID.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.I_SUM_OZHID.DataPropertyName = "SUM_OZHID"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle66.Format = "N2"
        Me.I_SUM_OZHID.DefaultCellStyle = DataGridViewCellStyle66
        Me.I_SUM_OZHID.HeaderText = "Ожидаемая сумма поступлений"
        Me.I_SUM_OZHID.Name = "I_SUM_OZHID"
        Me.I_SUM_OZHID.ReadOnly = True
        Me.I_SUM_OZHID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_SUM_OZHID.Width = 92
        '
        'I_SUM_IN
        '
        Me.I_SUM_IN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.I_SUM_IN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_SUM_IN.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.I_SUM_IN.DataPropertyName = "SUM_IN"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle67.Format = "N2"
        Me.I_SUM_IN.DefaultCellStyle = DataGridViewCellStyle67
        Me.I_SUM_IN.HeaderText = "Зачислено в счет ожидаемой суммы поступлений"
        Me.I_SUM_IN.Name = "I_SUM_IN"
        Me.I_SUM_IN.ReadOnly = True
        Me.I_SUM_IN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_SUM_IN.Width = 141
        '
        'I_SUM_ISPOLNEN
        '
        Me.I_SUM_ISPOLNEN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.I_SUM_ISPOLNEN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_SUM_ISPOLNEN.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.I_SUM_ISPOLNEN.DataPropertyName = "SUM_ISPOLNEN"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle68.Format = "N2"
        Me.I_SUM_ISPOLNEN.DefaultCellStyle = DataGridViewCellStyle68
        Me.I_SUM_ISPOLNEN.HeaderText = "Сумма обязательтв по контракту, исполненных иным способом"
        Me.I_SUM_ISPOLNEN.Name = "I_SUM_ISPOLNEN"
        Me.I_SUM_ISPOLNEN.ReadOnly = True
        Me.I_SUM_ISPOLNEN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_SUM_ISPOLNEN.Width = 177
        '
        'I_SUM_VIOLATION
        '
        Me.I_SUM_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.I_SUM_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_SUM_VIOLATION.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.I_SUM_VIOLATION.DataPropertyName = "SUM_VIOLATION"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle69.Format = "N2"
        Me.I_SUM_VIOLATION.DefaultCellStyle = DataGridViewCellStyle69
        Me.I_SUM_VIOLATION.HeaderText = "Сумма недопоступления"
        Me.I_SUM_VIOLATION.Name = "I_SUM_VIOLATION"
        Me.I_SUM_VIOLATION.ReadOnly = True
        Me.I_SUM_VIOLATION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_SUM_VIOLATION.Width = 123
        '
        'I_DATE_CRT_VIOLATION
        '
        Me.I_DATE_CRT_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.I_DATE_CRT_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_DATE_CRT_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_DATE_CRT_VIOLATION.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.I_DATE_CRT_VIOLATION.DataPropertyName = "DATE_CRT_VIOLATION"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle70.Format = "dd.MM.yyyy"
        Me.I_DATE_CRT_VIOLATION.DefaultCellStyle = DataGridViewCellStyle70
        Me.I_DATE_CRT_VIOLATION.HeaderText = "Дата передачи информации в уполномоченный орган валютного контроля"
        Me.I_DATE_CRT_VIOLATION.Name = "I_DATE_CRT_VIOLATION"
        Me.I_DATE_CRT_VIOLATION.ReadOnly = True
        Me.I_DATE_CRT_VIOLATION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_DATE_CRT_VIOLATION.Width = 200
        '
        'I_REGNB
        '
        Me.I_REGNB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.I_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_REGNB.DefaultCellStyle = DataGridViewCellStyle71
        Me.I_REGNB.HeaderText = "Банк, отразивший в ВБК"
        Me.I_REGNB.Name = "I_REGNB"
        Me.I_REGNB.ReadOnly = True
        Me.I_REGNB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.I_REGNB.Width = 92
        '
        'I_DKOR
        '
        Me.I_DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.I_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_DKOR.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.I_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle72.Format = "dd.MM.yyyy"
        Me.I_DKOR.DefaultCellStyle = DataGridViewCellStyle72
        Me.I_DKOR.HeaderText = "Дата последней корректировки"
        Me.I_DKOR.Name = "I_DKOR"
        Me.I_DKOR.ReadOnly = True
        Me.I_DKOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.I_DKOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'I_ID
        '
        Me.I_ID.AllowUserToSee = False
        Me.I_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.I_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.I_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_ID.DataPropertyName = "ID"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.I_ID.DefaultCellStyle = DataGridViewCellStyle73
        Me.I_ID.HeaderText = "ID"
        Me.I_ID.IsPrimaryKey = True
        Me.I_ID.Name = "I_ID"
        Me.I_ID.ReadOnly = True
        Me.I_ID.Visible = False
        Me.I_ID.Width = 50
        '
        'I_SORT_ORDER
        '
        Me.I_SORT_ORDER.AllowUserToSee = False
        Me.I_SORT_ORDER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_SORT_ORDER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.I_SORT_ORDER.DataPropertyName = "SORT_ORDER"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.I_SORT_ORDER.DefaultCellStyle = DataGridViewCellStyle74
        Me.I_SORT_ORDER.HeaderText = "SORT_ORDER"
        Me.I_SORT_ORDER.IsPrimaryKey = True
        Me.I_SORT_ORDER.Name = "I_SORT_ORDER"
        Me.I_SORT_ORDER.ReadOnly = True
        Me.I_SORT_ORDER.Visible = False
        '
        'tabRIV_II
        '
        Me.tabRIV_II.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabRIV_II.Controls.Add(Me.gridVIOLATIONS_IV_II)
        Me.tabRIV_II.Location = New System.Drawing.Point(4, 193)
        Me.tabRIV_II.Name = "tabRIV_II"
        Me.tabRIV_II.Size = New System.Drawing.Size(840, 270)
        Me.tabRIV_II.TabIndex = 14
        Me.tabRIV_II.Text = "Подраздел IV.II"
        '
        'gridVIOLATIONS_IV_II
        '
        Me.gridVIOLATIONS_IV_II.AllowUserToAddRows = False
        Me.gridVIOLATIONS_IV_II.AllowUserToDeleteRows = False
        Me.gridVIOLATIONS_IV_II.AllowUserToOrderColumns = True
        Me.gridVIOLATIONS_IV_II.AllowUserToResizeRows = False
        DataGridViewCellStyle75.BackColor = System.Drawing.Color.LightGray
        Me.gridVIOLATIONS_IV_II.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle75
        Me.gridVIOLATIONS_IV_II.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle76.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle76.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVIOLATIONS_IV_II.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.gridVIOLATIONS_IV_II.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridVIOLATIONS_IV_II.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.II_DATE_VIOLATION, Me.II_KOD_VAL, Me.II_SUM_OZHID, Me.II_SUM_IN, Me.II_SUM_VOZV, Me.II_SUM_ISPOLNEN, Me.II_SUM_VIOLATION, Me.II_DATE_CRT_VIOLATION, Me.IV_II_REGNB, Me.IV_II_DKOR, Me.II_ID, Me.II_SORT_ORDER})
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle77.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle77.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridVIOLATIONS_IV_II.DefaultCellStyle = DataGridViewCellStyle77
        Me.gridVIOLATIONS_IV_II.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridVIOLATIONS_IV_II.Legend = Nothing
        Me.gridVIOLATIONS_IV_II.Location = New System.Drawing.Point(0, 0)
        Me.gridVIOLATIONS_IV_II.Name = "gridVIOLATIONS_IV_II"
        Me.gridVIOLATIONS_IV_II.ReadOnly = True
        Me.gridVIOLATIONS_IV_II.ResetSettinsOnVersion = "16.0"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridVIOLATIONS_IV_II.RowHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.gridVIOLATIONS_IV_II.RowHeadersWidth = 45
        Me.gridVIOLATIONS_IV_II.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle79.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridVIOLATIONS_IV_II.RowsDefaultCellStyle = DataGridViewCellStyle79
        Me.gridVIOLATIONS_IV_II.RowsNumbering = True
        Me.gridVIOLATIONS_IV_II.RowTemplate.Height = 19
        Me.gridVIOLATIONS_IV_II.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridVIOLATIONS_IV_II.Size = New System.Drawing.Size(838, 268)
        Me.gridVIOLATIONS_IV_II.TabIndex = 3
        '
        'II_DATE_VIOLATION
        '
        Me.II_DATE_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.II_DATE_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_DATE_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_DATE_VIOLATION.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.II_DATE_VIOLATION.DataPropertyName = "DATE_VIOLATION"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.Format = "dd.MM.yyyy"
        Me.II_DATE_VIOLATION.DefaultCellStyle = DataGridViewCellStyle80
        Me.II_DATE_VIOLATION.HeaderText = "Дата"
        Me.II_DATE_VIOLATION.Name = "II_DATE_VIOLATION"
        Me.II_DATE_VIOLATION.ReadOnly = True
        Me.II_DATE_VIOLATION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_DATE_VIOLATION.Width = 74
        '
        'II_KOD_VAL
        '
        Me.II_KOD_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.II_KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_KOD_VAL.DefaultCellStyle = DataGridViewCellStyle81
        Me.II_KOD_VAL.HeaderText = "Код валюты контракта"
        Me.II_KOD_VAL.Name = "II_KOD_VAL"
        Me.II_KOD_VAL.ReadOnly = True
        Me.II_KOD_VAL.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_KOD_VAL.Width = 75
        '
        'II_SUM_OZHID
        '
        Me.II_SUM_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUM_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUM_OZHID.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUM_OZHID.DataPropertyName = "SUM_OZHID"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle82.Format = "N2"
        Me.II_SUM_OZHID.DefaultCellStyle = DataGridViewCellStyle82
        Me.II_SUM_OZHID.HeaderText = "Ожидаемая сумма погашения авансового платежа"
        Me.II_SUM_OZHID.Name = "II_SUM_OZHID"
        Me.II_SUM_OZHID.ReadOnly = True
        Me.II_SUM_OZHID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_SUM_OZHID.Width = 153
        '
        'II_SUM_IN
        '
        Me.II_SUM_IN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUM_IN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUM_IN.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUM_IN.DataPropertyName = "SUM_IN"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle83.Format = "N2"
        Me.II_SUM_IN.DefaultCellStyle = DataGridViewCellStyle83
        Me.II_SUM_IN.HeaderText = "Получено в счет погашения авансового платежа"
        Me.II_SUM_IN.Name = "II_SUM_IN"
        Me.II_SUM_IN.ReadOnly = True
        Me.II_SUM_IN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_SUM_IN.Width = 154
        '
        'II_SUM_VOZV
        '
        Me.II_SUM_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUM_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUM_VOZV.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUM_VOZV.DataPropertyName = "SUM_VOZV"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle84.Format = "N2"
        Me.II_SUM_VOZV.DefaultCellStyle = DataGridViewCellStyle84
        Me.II_SUM_VOZV.HeaderText = "Возврат излишне полученных сумм"
        Me.II_SUM_VOZV.Name = "II_SUM_VOZV"
        Me.II_SUM_VOZV.ReadOnly = True
        Me.II_SUM_VOZV.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_SUM_VOZV.Width = 135
        '
        'II_SUM_ISPOLNEN
        '
        Me.II_SUM_ISPOLNEN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUM_ISPOLNEN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUM_ISPOLNEN.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUM_ISPOLNEN.DataPropertyName = "SUM_ISPOLNEN"
        DataGridViewCellStyle85.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle85.Format = "N2"
        Me.II_SUM_ISPOLNEN.DefaultCellStyle = DataGridViewCellStyle85
        Me.II_SUM_ISPOLNEN.HeaderText = "Сумма обязательтв по контракту, исполненных иным способом"
        Me.II_SUM_ISPOLNEN.Name = "II_SUM_ISPOLNEN"
        Me.II_SUM_ISPOLNEN.ReadOnly = True
        Me.II_SUM_ISPOLNEN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_SUM_ISPOLNEN.Width = 176
        '
        'II_SUM_VIOLATION
        '
        Me.II_SUM_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_SUM_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SUM_VIOLATION.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.II_SUM_VIOLATION.DataPropertyName = "SUM_VIOLATION"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle86.Format = "N2"
        Me.II_SUM_VIOLATION.DefaultCellStyle = DataGridViewCellStyle86
        Me.II_SUM_VIOLATION.HeaderText = "Сумма недопоступления"
        Me.II_SUM_VIOLATION.Name = "II_SUM_VIOLATION"
        Me.II_SUM_VIOLATION.ReadOnly = True
        Me.II_SUM_VIOLATION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_SUM_VIOLATION.Width = 121
        '
        'II_DATE_CRT_VIOLATION
        '
        Me.II_DATE_CRT_VIOLATION.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.II_DATE_CRT_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_DATE_CRT_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_DATE_CRT_VIOLATION.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.II_DATE_CRT_VIOLATION.DataPropertyName = "DATE_CRT_VIOLATION"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle87.Format = "dd.MM.yyyy"
        Me.II_DATE_CRT_VIOLATION.DefaultCellStyle = DataGridViewCellStyle87
        Me.II_DATE_CRT_VIOLATION.HeaderText = "Дата передачи информации в уполномоченный орган валютного контроля"
        Me.II_DATE_CRT_VIOLATION.Name = "II_DATE_CRT_VIOLATION"
        Me.II_DATE_CRT_VIOLATION.ReadOnly = True
        Me.II_DATE_CRT_VIOLATION.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.II_DATE_CRT_VIOLATION.Width = 197
        '
        'IV_II_REGNB
        '
        Me.IV_II_REGNB.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IV_II_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IV_II_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IV_II_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IV_II_REGNB.DefaultCellStyle = DataGridViewCellStyle88
        Me.IV_II_REGNB.HeaderText = "Банк, отразивший в ВБК"
        Me.IV_II_REGNB.Name = "IV_II_REGNB"
        Me.IV_II_REGNB.ReadOnly = True
        Me.IV_II_REGNB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.IV_II_REGNB.Width = 92
        '
        'IV_II_DKOR
        '
        Me.IV_II_DKOR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.IV_II_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IV_II_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IV_II_DKOR.ContentStyle = Global.BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.IV_II_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle89.Format = "dd.MM.yyyy"
        Me.IV_II_DKOR.DefaultCellStyle = DataGridViewCellStyle89
        Me.IV_II_DKOR.HeaderText = "Дата последней корректировки"
        Me.IV_II_DKOR.Name = "IV_II_DKOR"
        Me.IV_II_DKOR.ReadOnly = True
        Me.IV_II_DKOR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IV_II_DKOR.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'II_ID
        '
        Me.II_ID.AllowUserToSee = False
        Me.II_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.II_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_ID.DataPropertyName = "ID"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.II_ID.DefaultCellStyle = DataGridViewCellStyle90
        Me.II_ID.FillWeight = 50.0!
        Me.II_ID.HeaderText = "ID"
        Me.II_ID.IsPrimaryKey = True
        Me.II_ID.Name = "II_ID"
        Me.II_ID.ReadOnly = True
        Me.II_ID.Visible = False
        Me.II_ID.Width = 50
        '
        'II_SORT_ORDER
        '
        Me.II_SORT_ORDER.AllowUserToSee = False
        Me.II_SORT_ORDER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_SORT_ORDER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.II_SORT_ORDER.DataPropertyName = "SORT_ORDER"
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.II_SORT_ORDER.DefaultCellStyle = DataGridViewCellStyle91
        Me.II_SORT_ORDER.HeaderText = "SORT_ORDER"
        Me.II_SORT_ORDER.IsPrimaryKey = True
        Me.II_SORT_ORDER.Name = "II_SORT_ORDER"
        Me.II_SORT_ORDER.ReadOnly = True
        Me.II_SORT_ORDER.Visible = False
        '
        'tabSaldo
        '
        Me.tabSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tabSaldo.Controls.Add(Me.pnlSaldoFormula)
        Me.tabSaldo.Controls.Add(Me.gridSaldo)
        Me.tabSaldo.Location = New System.Drawing.Point(4, 193)
        Me.tabSaldo.Name = "tabSaldo"
        Me.tabSaldo.Size = New System.Drawing.Size(840, 270)
        Me.tabSaldo.TabIndex = 10
        Me.tabSaldo.Text = "Итоговые данные расчетов по контракту"
        '
        'pnlSaldoFormula
        '
        Me.pnlSaldoFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlSaldoFormula.Controls.Add(Me.Label76)
        Me.pnlSaldoFormula.Controls.Add(Me.Label74)
        Me.pnlSaldoFormula.Controls.Add(Me.Label73)
        Me.pnlSaldoFormula.Controls.Add(Me.Label103)
        Me.pnlSaldoFormula.Controls.Add(Me.Label102)
        Me.pnlSaldoFormula.Controls.Add(Me.Label101)
        Me.pnlSaldoFormula.Controls.Add(Me.Label100)
        Me.pnlSaldoFormula.Controls.Add(Me.Label99)
        Me.pnlSaldoFormula.Controls.Add(Me.Label98)
    End Sub

End Class
