Partial Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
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
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle89 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'SPR_CONFIRM_VBK_VALP
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALP.DefaultCellStyle = DataGridViewCellStyle1
        Me.SPR_CONFIRM_VBK_VALP.HeaderText = "Код валюты ПД"
        Me.SPR_CONFIRM_VBK_VALP.Name = "SPR_CONFIRM_VBK_VALP"
        Me.SPR_CONFIRM_VBK_VALP.ReadOnly = True
        Me.SPR_CONFIRM_VBK_VALP.Width = 98
        '
        'SPR_CONFIRM_VBK_SUMP
        '
        Me.SPR_CONFIRM_VBK_SUMP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM_VBK_SUMP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_SUMP.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.SPR_CONFIRM_VBK_SUMP.DataPropertyName = "SUMP"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.SPR_CONFIRM_VBK_SUMP.DefaultCellStyle = DataGridViewCellStyle2
        Me.SPR_CONFIRM_VBK_SUMP.HeaderText = "Сумма ПД в валюте ПД"
        Me.SPR_CONFIRM_VBK_SUMP.Name = "SPR_CONFIRM_VBK_SUMP"
        Me.SPR_CONFIRM_VBK_SUMP.ReadOnly = True
        '
        'SPR_CONFIRM_VBK_VALK
        '
        Me.SPR_CONFIRM_VBK_VALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_VALK.DataPropertyName = "VALK"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_VALK.DefaultCellStyle = DataGridViewCellStyle3
        Me.SPR_CONFIRM_VBK_VALK.HeaderText = "Код валюты контракта"
        Me.SPR_CONFIRM_VBK_VALK.Name = "SPR_CONFIRM_VBK_VALK"
        Me.SPR_CONFIRM_VBK_VALK.ReadOnly = True
        Me.SPR_CONFIRM_VBK_VALK.Width = 98
        '
        'SPR_CONFIRM_VBK_SUMK
        '
        Me.SPR_CONFIRM_VBK_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SPR_CONFIRM_VBK_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.SPR_CONFIRM_VBK_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.SPR_CONFIRM_VBK_SUMK.DefaultCellStyle = DataGridViewCellStyle4
        Me.SPR_CONFIRM_VBK_SUMK.HeaderText = "Сумма ПД в валюте контракта"
        Me.SPR_CONFIRM_VBK_SUMK.Name = "SPR_CONFIRM_VBK_SUMK"
        Me.SPR_CONFIRM_VBK_SUMK.ReadOnly = True
        '
        'PRIZ_POST
        '
        Me.PRIZ_POST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_POST.DataPropertyName = "PRIZ_POST"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_POST.DefaultCellStyle = DataGridViewCellStyle5
        Me.PRIZ_POST.HeaderText = "Признак поставки"
        Me.PRIZ_POST.Name = "PRIZ_POST"
        Me.PRIZ_POST.ReadOnly = True
        Me.PRIZ_POST.Width = 130
        '
        'SPR_CONFIRM_VBK_D_OZHID
        '
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.SPR_CONFIRM_VBK_D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "dd.MM.yyyy"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_D_OZHID.DefaultCellStyle = DataGridViewCellStyle6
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
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KOR.DefaultCellStyle = DataGridViewCellStyle7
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_N_KOR.DefaultCellStyle = DataGridViewCellStyle8
        Me.SPR_CONFIRM_VBK_N_KOR.HeaderText = "Порядковый номер корректировки"
        Me.SPR_CONFIRM_VBK_N_KOR.Name = "SPR_CONFIRM_VBK_N_KOR"
        Me.SPR_CONFIRM_VBK_N_KOR.ReadOnly = True
        '
        'SPR_CONFIRM_VBK_KODS
        '
        Me.SPR_CONFIRM_VBK_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_KODS.DefaultCellStyle = DataGridViewCellStyle9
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PRIM_VBK.DefaultCellStyle = DataGridViewCellStyle10
        Me.PRIM_VBK.HeaderText = "Примечание"
        Me.PRIM_VBK.Name = "PRIM_VBK"
        Me.PRIM_VBK.ReadOnly = True
        Me.PRIM_VBK.Width = 105
        '
        'SPR_CONFIRM_VBK_REGNB
        '
        Me.SPR_CONFIRM_VBK_REGNB.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_REGNB.DataPropertyName = "REGNB"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB.DefaultCellStyle = DataGridViewCellStyle11
        Me.SPR_CONFIRM_VBK_REGNB.HeaderText = "Регистрационный номер банка, отразившего данные сведения в ВКБ"
        Me.SPR_CONFIRM_VBK_REGNB.Name = "SPR_CONFIRM_VBK_REGNB"
        Me.SPR_CONFIRM_VBK_REGNB.ReadOnly = True
        Me.SPR_CONFIRM_VBK_REGNB.Width = 186
        '
        'SPR_CONFIRM_VBK_REGNB_KOR
        '
        Me.SPR_CONFIRM_VBK_REGNB_KOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB_KOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_REGNB_KOR.DataPropertyName = "REGNB_KOR"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_REGNB_KOR.DefaultCellStyle = DataGridViewCellStyle12
        Me.SPR_CONFIRM_VBK_REGNB_KOR.HeaderText = "Регистрационный номер банка, корректировавшего данные сведения ВБК"
        Me.SPR_CONFIRM_VBK_REGNB_KOR.Name = "SPR_CONFIRM_VBK_REGNB_KOR"
        Me.SPR_CONFIRM_VBK_REGNB_KOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_REGNB_KOR.Width = 205
        '
        'SPR_CONFIRM_VBK_DKOR
        '
        Me.SPR_CONFIRM_VBK_DKOR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_DKOR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_DKOR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.SPR_CONFIRM_VBK_DKOR.DataPropertyName = "DKOR"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.Format = "dd.MM.yyyy"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_DKOR.DefaultCellStyle = DataGridViewCellStyle13
        Me.SPR_CONFIRM_VBK_DKOR.HeaderText = "Дата создания или последней корректировки записи"
        Me.SPR_CONFIRM_VBK_DKOR.Name = "SPR_CONFIRM_VBK_DKOR"
        Me.SPR_CONFIRM_VBK_DKOR.ReadOnly = True
        Me.SPR_CONFIRM_VBK_DKOR.Width = 176
        '
        'SPR_CONFIRM_VBK_UNI_ID
        '
        Me.SPR_CONFIRM_VBK_UNI_ID.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_UNI_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_UNI_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_UNI_ID.DataPropertyName = "UNI_ID"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_UNI_ID.DefaultCellStyle = DataGridViewCellStyle14
        Me.SPR_CONFIRM_VBK_UNI_ID.HeaderText = "Уникальный идентификатор для взаимодействия с ВК УВЭД"
        Me.SPR_CONFIRM_VBK_UNI_ID.Name = "SPR_CONFIRM_VBK_UNI_ID"
        Me.SPR_CONFIRM_VBK_UNI_ID.ReadOnly = True
        Me.SPR_CONFIRM_VBK_UNI_ID.Visible = False
        Me.SPR_CONFIRM_VBK_UNI_ID.Width = 209
        '
        'SPR_CONFIRM_VBK_D_LOAD
        '
        Me.SPR_CONFIRM_VBK_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.SPR_CONFIRM_VBK_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime
        Me.SPR_CONFIRM_VBK_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "dd.MM.yyyy"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.SPR_CONFIRM_VBK_D_LOAD.DefaultCellStyle = DataGridViewCellStyle15
        Me.SPR_CONFIRM_VBK_D_LOAD.HeaderText = "Дата загрузки информации из ВБК"
        Me.SPR_CONFIRM_VBK_D_LOAD.Name = "SPR_CONFIRM_VBK_D_LOAD"
        Me.SPR_CONFIRM_VBK_D_LOAD.ReadOnly = True
        Me.SPR_CONFIRM_VBK_D_LOAD.Width = 139
        '
        'SPR_CONFIRM_VBK_PRIZ_138
        '
        Me.SPR_CONFIRM_VBK_PRIZ_138.AllowUserToSee = False
        Me.SPR_CONFIRM_VBK_PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SPR_CONFIRM_VBK_PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SPR_CONFIRM_VBK_PRIZ_138.DefaultCellStyle = DataGridViewCellStyle16
        Me.SPR_CONFIRM_VBK_PRIZ_138.HeaderText = "PRIZ_138"
        Me.SPR_CONFIRM_VBK_PRIZ_138.Name = "SPR_CONFIRM_VBK_PRIZ_138"
        Me.SPR_CONFIRM_VBK_PRIZ_138.ReadOnly = True
        Me.SPR_CONFIRM_VBK_PRIZ_138.Visible = False
        Me.SPR_CONFIRM_VBK_PRIZ_138.Width = 89
        '
        'PR_NOT_CALC
        '
        Me.PR_NOT_CALC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_NOT_CALC.DataPropertyName = "PR_NOT_CALC"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_NOT_CALC.DefaultCellStyle = DataGridViewCellStyle17
        Me.PR_NOT_CALC.HeaderText = "Не учитывать в расчёте сальдо / задолженности"
        Me.PR_NOT_CALC.Name = "PR_NOT_CALC"
        Me.PR_NOT_CALC.ReadOnly = True
        Me.PR_NOT_CALC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_NOT_CALC.Width = 164
        '
        'TabZadol
        '
        Me.TabZadol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabZadol.Controls.Add(Me.pnlZadolFormula)
        Me.TabZadol.Controls.Add(Me.gridZadolCalc)
        Me.TabZadol.Location = New System.Drawing.Point(4, 106)
        Me.TabZadol.Name = "TabZadol"
        Me.TabZadol.Padding = New System.Windows.Forms.Padding(3)
        Me.TabZadol.Size = New System.Drawing.Size(875, 346)
        Me.TabZadol.TabIndex = 18
        Me.TabZadol.Text = "Задолженность"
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
        Me.pnlZadolFormula.Location = New System.Drawing.Point(6, 219)
        Me.pnlZadolFormula.Name = "pnlZadolFormula"
        Me.pnlZadolFormula.Size = New System.Drawing.Size(861, 123)
        Me.pnlZadolFormula.TabIndex = 3
        '
        'Label103
        '
        Me.Label103.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label103.AutoSize = True
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label103.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label103.Location = New System.Drawing.Point(21, 91)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(462, 13)
        Me.Label103.TabIndex = 58
        Me.Label103.Text = "+ Сумма увеличения задолженности по основному долгу по иным основаниям"
        '
        'Label102
        '
        Me.Label102.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label102.AutoSize = True
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(21, 78)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(463, 13)
        Me.Label102.TabIndex = 57
        Me.Label102.Text = "- Сумма уменьшения задолженности по основному долгу по иным основаниям"
        '
        'Label101
        '
        Me.Label101.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label101.AutoSize = True
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label101.Location = New System.Drawing.Point(21, 65)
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
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label100.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label100.Location = New System.Drawing.Point(21, 52)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(470, 13)
        Me.Label100.TabIndex = 55
        Me.Label100.Text = "+ Сумма денежных средств, полученных (предоставленных) по кредиту (займу)"
        '
        'Label99
        '
        Me.Label99.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label99.Location = New System.Drawing.Point(21, 39)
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
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label98.Location = New System.Drawing.Point(21, 26)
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
        Me.lbZadolFormula1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbZadolFormula1.Location = New System.Drawing.Point(34, 13)
        Me.lbZadolFormula1.Name = "lbZadolFormula1"
        Me.lbZadolFormula1.Size = New System.Drawing.Size(199, 13)
        Me.lbZadolFormula1.TabIndex = 52
        Me.lbZadolFormula1.Text = "Начальная задолженность по ПС"
        '
        'lbZadolFormula
        '
        Me.lbZadolFormula.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbZadolFormula.AutoSize = True
        Me.lbZadolFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbZadolFormula.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lbZadolFormula.Location = New System.Drawing.Point(3, 1)
        Me.lbZadolFormula.Name = "lbZadolFormula"
        Me.lbZadolFormula.Size = New System.Drawing.Size(112, 13)
        Me.lbZadolFormula.TabIndex = 51
        Me.lbZadolFormula.Text = "Задолженность = "
        '
        'gridZadolCalc
        '
        Me.gridZadolCalc.AllowUserToAddRows = False
        Me.gridZadolCalc.AllowUserToDeleteRows = False
        Me.gridZadolCalc.AllowUserToOrderColumns = True
        Me.gridZadolCalc.AllowUserToResizeRows = False
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.LightGray
        Me.gridZadolCalc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle18
        Me.gridZadolCalc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridZadolCalc.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridZadolCalc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.gridZadolCalc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridZadolCalc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.GridViewTextBoxColumn2, Me.GridViewTextBoxColumn9, Me.GridViewTextBoxColumn10, Me.GridViewTextBoxColumn12, Me.GridViewTextBoxColumn13, Me.GridViewTextBoxColumn31, Me.GridViewTextBoxColumn32, Me.GridViewTextBoxColumn33, Me.Column1})
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridZadolCalc.DefaultCellStyle = DataGridViewCellStyle20
        Me.gridZadolCalc.Legend = Nothing
        Me.gridZadolCalc.Location = New System.Drawing.Point(6, 9)
        Me.gridZadolCalc.Name = "gridZadolCalc"
        Me.gridZadolCalc.ReadOnly = True
        Me.gridZadolCalc.RowHeadersWidth = 35
        Me.gridZadolCalc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridZadolCalc.RowsDefaultCellStyle = DataGridViewCellStyle21
        Me.gridZadolCalc.RowsNumbering = True
        Me.gridZadolCalc.RowTemplate.Height = 19
        Me.gridZadolCalc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridZadolCalc.Size = New System.Drawing.Size(861, 204)
        Me.gridZadolCalc.TabIndex = 2
        '
        'GridViewTextBoxColumn2
        '
        Me.GridViewTextBoxColumn2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn2.DataPropertyName = "KVALK_G2"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle22
        Me.GridViewTextBoxColumn2.HeaderText = "Код валюты цены"
        Me.GridViewTextBoxColumn2.Name = "GridViewTextBoxColumn2"
        Me.GridViewTextBoxColumn2.ReadOnly = True
        Me.GridViewTextBoxColumn2.Width = 53
        '
        'GridViewTextBoxColumn9
        '
        Me.GridViewTextBoxColumn9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn9.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn9.DataPropertyName = "SUM_R7_3"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N2"
        Me.GridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle23
        Me.GridViewTextBoxColumn9.HeaderText = "Начальная задолженность по ПС"
        Me.GridViewTextBoxColumn9.Name = "GridViewTextBoxColumn9"
        Me.GridViewTextBoxColumn9.ReadOnly = True
        Me.GridViewTextBoxColumn9.Width = 140
        '
        'GridViewTextBoxColumn10
        '
        Me.GridViewTextBoxColumn10.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn10.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn10.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn10.DataPropertyName = "SUM_IZM_VALK_PLUS"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "N2"
        Me.GridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle24
        Me.GridViewTextBoxColumn10.HeaderText = "Увеличение (начисление) суммы начальной задолженности в ""новой"" валюте в случае и" & _
    "зменения кода валюты цены кредитного договора"
        Me.GridViewTextBoxColumn10.Name = "GridViewTextBoxColumn10"
        Me.GridViewTextBoxColumn10.ReadOnly = True
        Me.GridViewTextBoxColumn10.Width = 140
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn12.DataPropertyName = "SUM_IZM_VALK_MINUS"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N2"
        Me.GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle25
        Me.GridViewTextBoxColumn12.HeaderText = "Уменьшение (списание) текущей задолженности в ""старой"" валюте в случае изменения" & _
    " кода валюты цены кредитного договора"
        Me.GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        Me.GridViewTextBoxColumn12.ReadOnly = True
        Me.GridViewTextBoxColumn12.Width = 140
        '
        'GridViewTextBoxColumn13
        '
        Me.GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn13.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn13.DataPropertyName = "SUM_OPL_G3"
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.Format = "N2"
        Me.GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle86
        Me.GridViewTextBoxColumn13.HeaderText = "Сумма денежных средств, полученных (предоставленных) по кредиту (займу)"
        Me.GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        Me.GridViewTextBoxColumn13.ReadOnly = True
        Me.GridViewTextBoxColumn13.Width = 140
        '
        'GridViewTextBoxColumn31
        '
        Me.GridViewTextBoxColumn31.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn31.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn31.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn31.DataPropertyName = "SUM_OPL_G4"
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle87.Format = "N2"
        Me.GridViewTextBoxColumn31.DefaultCellStyle = DataGridViewCellStyle87
        Me.GridViewTextBoxColumn31.HeaderText = "Сумма денежных средств, переведенных (зачисленных) в счёт погашения основного долг" & _
    "а"
        Me.GridViewTextBoxColumn31.Name = "GridViewTextBoxColumn31"
        Me.GridViewTextBoxColumn31.ReadOnly = True
        Me.GridViewTextBoxColumn31.Width = 140
        '
        'GridViewTextBoxColumn32
        '
        Me.GridViewTextBoxColumn32.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn32.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn32.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn32.DataPropertyName = "SUM_PD_G5"
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.Format = "N2"
        Me.GridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle88
        Me.GridViewTextBoxColumn32.HeaderText = "Сумма уменьшения задолженности по основному долгу по иным основаниям"
        Me.GridViewTextBoxColumn32.Name = "GridViewTextBoxColumn32"
        Me.GridViewTextBoxColumn32.ReadOnly = True
        Me.GridViewTextBoxColumn32.Width = 140
        '
        'GridViewTextBoxColumn33
        '
        Me.GridViewTextBoxColumn33.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn33.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn33.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.GridViewTextBoxColumn33.DataPropertyName = "SUM_PD_G6"
        DataGridViewCellStyle89.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle89.Format = "N2"
        Me.GridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle89
        Me.GridViewTextBoxColumn33.HeaderText = "Сумма увеличения задолженности по основному долгу по иным основаниям"
        Me.GridViewTextBoxColumn33.Name = "GridViewTextBoxColumn33"
        Me.GridViewTextBoxColumn33.ReadOnly = True
        Me.GridViewTextBoxColumn33.Width = 140
        '
        'Column1
        '
        Me.Column1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.Column1.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Currency
        Me.Column1.DataPropertyName = "SUM_ZADOL"
        DataGridViewCellStyle90.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle90.Format = "N2"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle90
        Me.Column1.HeaderText = "Задолженность по основному долгу"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 140
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(167, 20)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Паспорт сделки от"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PS
        '
        Me.tbD_PS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PS.Location = New System.Drawing.Point(219, 50)
        Me.tbD_PS.MaxLength = 10
        Me.tbD_PS.Name = "tbD_PS"
        Me.tbD_PS.Size = New System.Drawing.Size(80, 20)
        Me.tbD_PS.TabIndex = 1
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label81.Location = New System.Drawing.Point(328, 48)
        Me.Label81.Name = "Label81"
        Me.Label81.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label81.Size = New System.Drawing.Size(24, 20)
        Me.Label81.TabIndex = 42
        Me.Label81.Text = "№"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnAutor
        '
        Me.BtnAutor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BtnAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.BtnAutor.Location = New System.Drawing.Point(121, 563)
        Me.BtnAutor.Name = "BtnAutor"
        Me.BtnAutor.Size = New System.Drawing.Size(184, 30)
        Me.BtnAutor.TabIndex = 46
        Me.BtnAutor.Text = "Авторизовать"
        '
        'TTKodUsl
        '
        Me.TTKodUsl.AutoPopDelay = 15000
        Me.TTKodUsl.InitialDelay = 500
        Me.TTKodUsl.ReshowDelay = 100
        Me.TTKodUsl.ShowAlways = True
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.Color.Silver
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label84.Location = New System.Drawing.Point(10, 75)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(563, 20)
        Me.Label84.TabIndex = 43
        Me.Label84.Text = "Дата представления документов для оформления (принятия на обслуживание) ПС"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbD_PRED
        '
        Me.tbD_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbD_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_PRED.Location = New System.Drawing.Point(579, 75)
        Me.tbD_PRED.MaxLength = 10
        Me.tbD_PRED.Name = "tbD_PRED"
        Me.tbD_PRED.Size = New System.Drawing.Size(312, 20)
        Me.tbD_PRED.TabIndex = 7
        '
        'cmbRezerv
        '
        Me.cmbRezerv.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbRezerv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRezerv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbRezerv.Items.AddRange(New Object() {"0", "1", "2", "3"})
        Me.cmbRezerv.Location = New System.Drawing.Point(849, 49)
        Me.cmbRezerv.Name = "cmbRezerv"
        Me.cmbRezerv.Size = New System.Drawing.Size(42, 21)
        Me.cmbRezerv.TabIndex = 6
        '
        'chkPRIZ_NOT_USE
        '
        Me.chkPRIZ_NOT_USE.AutoSize = True
        Me.chkPRIZ_NOT_USE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPRIZ_NOT_USE.ForeColor = System.Drawing.Color.DimGray
        Me.chkPRIZ_NOT_USE.Location = New System.Drawing.Point(10, 3)
        Me.chkPRIZ_NOT_USE.Name = "chkPRIZ_NOT_USE"
        Me.chkPRIZ_NOT_USE.Size = New System.Drawing.Size(493, 17)
        Me.chkPRIZ_NOT_USE.TabIndex = 48
        Me.chkPRIZ_NOT_USE.Text = "ПС не используется. Есть другой (более новый) экземпляр ПС, принятый на обслужива" & _
    "ние"
        Me.chkPRIZ_NOT_USE.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Location = New System.Drawing.Point(10, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(195, 21)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Код вида кредитного договора"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmPS_Credit_138I
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(902, 596)
        Me.Controls.Add(Me.cmbKodContract)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.chkPRIZ_NOT_USE)
        Me.Controls.Add(Me.cmbRezerv)
        Me.Controls.Add(Me.tbD_PRED)
        Me.Controls.Add(Me.tbD_PS)
        Me.Controls.Add(Me.tbKodContract)
        Me.Controls.Add(Me.tbRegN2)
        Me.Controls.Add(Me.tbN_PS)
        Me.Controls.Add(Me.tbRegN1)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.BtnAutor)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TabPS_Credit)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.cmbSave)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Icon = My.Resources.Resources.ico_UK
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 634)
        Me.Name = "FrmPS_Credit_138I"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Паспорт сделки (кредитный договор)"
        Me.TabPS_Credit.ResumeLayout(False)
        Me.TabResidentRekvizit.ResumeLayout(False)
        Me.TabResidentRekvizit.PerformLayout()
        Me.TabIn_PartnerRekvizit.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.gridPartners, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GpbIN_PART.ResumeLayout(False)
        Me.GpbIN_PART.PerformLayout()
        Me.TabContractRekvizit.ResumeLayout(False)
        Me.TabContractRekvizit.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPerevod.ResumeLayout(False)
        Me.TabPerevod.PerformLayout()
        Me.PnlPerevod.ResumeLayout(False)
        Me.PnlPerevod.PerformLayout()
        CType(Me.GridPerevod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPS_MOD.ResumeLayout(False)
        Me.TabPS_MOD.PerformLayout()
        Me.TabPS_DR.ResumeLayout(False)
        Me.TabPS_DR.PerformLayout()
        Me.TabDopInformation.ResumeLayout(False)
        Me.TabDopInformation.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPaymentCredit.ResumeLayout(False)
        Me.TabPaymentCredit.PerformLayout()
        Me.TabZadolgnost.ResumeLayout(False)
        Me.TabZadolgnost.PerformLayout()
        Me.PnlZadol.ResumeLayout(False)
        CType(Me.gridZADOL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabGRAF_VOZVRAT.ResumeLayout(False)
        Me.TabGRAF_VOZVRAT.PerformLayout()
        CType(Me.gridGRAF_VOZVR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLabelInvestirovanie.ResumeLayout(False)
        Me.TabLabelInvestirovanie.PerformLayout()
        Me.TabZAIM.ResumeLayout(False)
        Me.TabZAIM.PerformLayout()
        CType(Me.gridZAIM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.TabPodpisi.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabOplata_VBK.ResumeLayout(False)
        CType(Me.gridOplata_VBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSPR_CONFIRM_VBK.ResumeLayout(False)
        CType(Me.gridSPR_CONFIRM_VBK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabZadol.ResumeLayout(False)
        Me.pnlZadolFormula.ResumeLayout(False)
        Me.pnlZadolFormula.PerformLayout()
        CType(Me.gridZadolCalc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
