Partial Public Class FrmGlobalSearch

   Inherits Form

   <System.Diagnostics.DebuggerStepThrough()>
   Private Sub InitializeComponentPart3()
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
      DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.VALK.DefaultCellStyle = DataGridViewCellStyle29
      Me.VALK.HeaderText = "Код валюты контракта (договора)"
      Me.VALK.Name = "VALK"
      Me.VALK.ReadOnly = True
      Me.VALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
      Me.VALK.Width = 98
      '
      'SUMK
      '
      Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
      Me.SUMK.DataPropertyName = "SUMK"
      DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      DataGridViewCellStyle30.Format = "N2"
      Me.SUMK.DefaultCellStyle = DataGridViewCellStyle30
      Me.SUMK.HeaderText = "Сумма контракта (договора)"
      Me.SUMK.Name = "SUMK"
      Me.SUMK.ReadOnly = True
      Me.SUMK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
      '
      'D_BEGIN
      '
      Me.D_BEGIN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.D_BEGIN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.D_BEGIN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.D_BEGIN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
      Me.D_BEGIN.DataPropertyName = "D_BEGIN"
      DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle31.Format = "dd.MM.yyyy"
      Me.D_BEGIN.DefaultCellStyle = DataGridViewCellStyle31
      Me.D_BEGIN.HeaderText = "Дата вступления в силу контракта (договора)"
      Me.D_BEGIN.Name = "D_BEGIN"
      Me.D_BEGIN.ReadOnly = True
      Me.D_BEGIN.Visible = False
      Me.D_BEGIN.Width = 123
      '
      'D_END
      '
      Me.D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
      Me.D_END.DataPropertyName = "D_END"
      DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle32.Format = "dd.MM.yyyy"
      Me.D_END.DefaultCellStyle = DataGridViewCellStyle32
      Me.D_END.HeaderText = "Дата завершения исполнения обязательств"
      Me.D_END.Name = "D_END"
      Me.D_END.ReadOnly = True
      Me.D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
      Me.D_END.Width = 124
      '
      'N_PS
      '
      Me.N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.N_PS.DataPropertyName = "N_PS"
      DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.N_PS.DefaultCellStyle = DataGridViewCellStyle33
      Me.N_PS.HeaderText = "Номер последнего УК ( ПС )"
      Me.N_PS.Name = "N_PS"
      Me.N_PS.ReadOnly = True
      Me.N_PS.Width = 143
      '
      'D_PS
      '
      Me.D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
      Me.D_PS.DataPropertyName = "D_PS"
      DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle34.Format = "dd.MM.yyyy"
      Me.D_PS.DefaultCellStyle = DataGridViewCellStyle34
      Me.D_PS.HeaderText = "Дата последнего УК ( ПС )"
      Me.D_PS.Name = "D_PS"
      Me.D_PS.ReadOnly = True
      Me.D_PS.Width = 77
      '
      'D_CLOSE
      '
      Me.D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
      Me.D_CLOSE.DataPropertyName = "D_CLOSE"
      DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle35.Format = "dd.MM.yyyy"
      Me.D_CLOSE.DefaultCellStyle = DataGridViewCellStyle35
      Me.D_CLOSE.HeaderText = "Дата снятия с учёта последнего УК ( ПС )"
      Me.D_CLOSE.Name = "D_CLOSE"
      Me.D_CLOSE.ReadOnly = True
      Me.D_CLOSE.Width = 127
      '
      'R3_G7
      '
      Me.R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      Me.R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
      Me.R3_G7.DataPropertyName = "R3_G7"
      DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      DataGridViewCellStyle36.Format = "N2"
      Me.R3_G7.DefaultCellStyle = DataGridViewCellStyle36
      Me.R3_G7.HeaderText = "Зачисление на счета за рубежом"
      Me.R3_G7.Name = "R3_G7"
      Me.R3_G7.ReadOnly = True
      Me.R3_G7.Visible = False
      Me.R3_G7.Width = 116
      '
      'F2_R3_G8
      '
      Me.F2_R3_G8.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      Me.F2_R3_G8.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.F2_R3_G8.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
      Me.F2_R3_G8.DataPropertyName = "F2_R3_G8"
      DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
      DataGridViewCellStyle37.Format = "N2"
      Me.F2_R3_G8.DefaultCellStyle = DataGridViewCellStyle37
      Me.F2_R3_G8.HeaderText = "Погашение за счёт валютной выручки"
      Me.F2_R3_G8.Name = "F2_R3_G8"
      Me.F2_R3_G8.ReadOnly = True
      Me.F2_R3_G8.Visible = False
      Me.F2_R3_G8.Width = 117
      '
      'F2_R3_G10___F2_R3_1_G9
      '
      Me.F2_R3_G10___F2_R3_1_G9.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.F2_R3_G10___F2_R3_1_G9.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.F2_R3_G10___F2_R3_1_G9.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.F2_R3_G10___F2_R3_1_G9.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
      DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.F2_R3_G10___F2_R3_1_G9.DefaultCellStyle = DataGridViewCellStyle38
      Me.F2_R3_G10___F2_R3_1_G9.HeaderText = "Код срока привлечения (предоставления)"
      Me.F2_R3_G10___F2_R3_1_G9.Name = "F2_R3_G10___F2_R3_1_G9"
      Me.F2_R3_G10___F2_R3_1_G9.ReadOnly = True
      Me.F2_R3_G10___F2_R3_1_G9.Visible = False
      Me.F2_R3_G10___F2_R3_1_G9.Width = 104
      '
      'CHECK_321P
      '
      Me.CHECK_321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.CHECK_321P.DataPropertyName = "CHECK_321P"
      DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle39.NullValue = Nothing
      Me.CHECK_321P.DefaultCellStyle = DataGridViewCellStyle39
      Me.CHECK_321P.HeaderText = "Контракт (договор) находится под особым контролем"
      Me.CHECK_321P.Image = My.Resources.Resources.img_Check_16x16
      Me.CHECK_321P.MinimumWidth = 25
      Me.CHECK_321P.Name = "CHECK_321P"
      Me.CHECK_321P.ReadOnly = True
      Me.CHECK_321P.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
      Me.CHECK_321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
      Me.CHECK_321P.Width = 140
      '
      'PRIM_PREDMET
      '
      Me.PRIM_PREDMET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.PRIM_PREDMET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.PRIM_PREDMET.DataPropertyName = "PRIM_PREDMET"
      DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.PRIM_PREDMET.DefaultCellStyle = DataGridViewCellStyle40
      Me.PRIM_PREDMET.HeaderText = "Предмет договора"
      Me.PRIM_PREDMET.Name = "PRIM_PREDMET"
      Me.PRIM_PREDMET.ReadOnly = True
      Me.PRIM_PREDMET.Visible = False
      Me.PRIM_PREDMET.Width = 150
      '
      'PRIM_FIO_OTV
      '
      Me.PRIM_FIO_OTV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.PRIM_FIO_OTV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.PRIM_FIO_OTV.DataPropertyName = "PRIM_FIO_OTV"
      DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.PRIM_FIO_OTV.DefaultCellStyle = DataGridViewCellStyle41
      Me.PRIM_FIO_OTV.HeaderText = "Ответственное лицо"
      Me.PRIM_FIO_OTV.Name = "PRIM_FIO_OTV"
      Me.PRIM_FIO_OTV.ReadOnly = True
      Me.PRIM_FIO_OTV.Visible = False
      Me.PRIM_FIO_OTV.Width = 150
      '
      'DOGOVOR_PRIM
      '
      Me.DOGOVOR_PRIM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.DOGOVOR_PRIM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.DOGOVOR_PRIM.DataPropertyName = "PRIM"
      DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.DOGOVOR_PRIM.DefaultCellStyle = DataGridViewCellStyle42
      Me.DOGOVOR_PRIM.HeaderText = "Особые отметки"
      Me.DOGOVOR_PRIM.Name = "DOGOVOR_PRIM"
      Me.DOGOVOR_PRIM.ReadOnly = True
      Me.DOGOVOR_PRIM.Width = 182
      '
      'D_LOAD
      '
      Me.D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
      Me.D_LOAD.DataPropertyName = "D_LOAD"
      DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle43.Format = "dd.MM.yyyy"
      Me.D_LOAD.DefaultCellStyle = DataGridViewCellStyle43
      Me.D_LOAD.HeaderText = "Дата загрузки из АБС"
      Me.D_LOAD.Name = "D_LOAD"
      Me.D_LOAD.ReadOnly = True
      Me.D_LOAD.Width = 73
      '
      'DOGOVOR_D_AUTHORISE
      '
      Me.DOGOVOR_D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
      Me.DOGOVOR_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.DOGOVOR_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.DOGOVOR_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.[Date]
      Me.DOGOVOR_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
      DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      DataGridViewCellStyle44.Format = "dd.MM.yyyy"
      Me.DOGOVOR_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle44
      Me.DOGOVOR_D_AUTHORISE.HeaderText = "Дата авторизации"
      Me.DOGOVOR_D_AUTHORISE.Name = "DOGOVOR_D_AUTHORISE"
      Me.DOGOVOR_D_AUTHORISE.ReadOnly = True
      Me.DOGOVOR_D_AUTHORISE.Width = 95
      '
      'U_ISB_ID
      '
      Me.U_ISB_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.U_ISB_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.U_ISB_ID.DataPropertyName = "U_ISB_ID"
      DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      Me.U_ISB_ID.DefaultCellStyle = DataGridViewCellStyle45
      Me.U_ISB_ID.HeaderText = "Уникальный идентификатор документа"
      Me.U_ISB_ID.Name = "U_ISB_ID"
      Me.U_ISB_ID.ReadOnly = True
      Me.U_ISB_ID.Visible = False
      Me.U_ISB_ID.Width = 177
      '
      'linkRangeD_END
      '
      Me.linkRangeD_END.AutoSize = True
      Me.linkRangeD_END.Location = New System.Drawing.Point(419, 180)
      Me.linkRangeD_END.Name = "linkRangeD_END"
      Me.linkRangeD_END.Size = New System.Drawing.Size(98, 13)
      Me.linkRangeD_END.TabIndex = 38
      Me.linkRangeD_END.TabStop = True
      Me.linkRangeD_END.Text = "указать диапазон"
      '
      'lbSeparatorD_END
      '
      Me.lbSeparatorD_END.BackColor = System.Drawing.Color.Silver
      Me.lbSeparatorD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbSeparatorD_END.ForeColor = System.Drawing.Color.Black
      Me.lbSeparatorD_END.Location = New System.Drawing.Point(419, 176)
      Me.lbSeparatorD_END.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbSeparatorD_END.Name = "lbSeparatorD_END"
      Me.lbSeparatorD_END.Size = New System.Drawing.Size(28, 20)
      Me.lbSeparatorD_END.TabIndex = 37
      Me.lbSeparatorD_END.Text = "—"
      Me.lbSeparatorD_END.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.lbSeparatorD_END.Visible = False
      '
      'btnSelD_END_END
      '
      Me.btnSelD_END_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelD_END_END.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelD_END_END.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelD_END_END.Location = New System.Drawing.Point(559, 175)
      Me.btnSelD_END_END.Name = "btnSelD_END_END"
      Me.btnSelD_END_END.Size = New System.Drawing.Size(23, 22)
      Me.btnSelD_END_END.TabIndex = 36
      Me.btnSelD_END_END.TabStop = False
      Me.btnSelD_END_END.Visible = False
      '
      'tbD_END_END
      '
      Me.tbD_END_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_END_END.ForeColor = System.Drawing.Color.Black
      Me.tbD_END_END.Location = New System.Drawing.Point(453, 176)
      Me.tbD_END_END.MaxLength = 10
      Me.tbD_END_END.Name = "tbD_END_END"
      Me.tbD_END_END.Size = New System.Drawing.Size(100, 20)
      Me.tbD_END_END.TabIndex = 13
      Me.tbD_END_END.Visible = False
      '
      'linkRangeD_DOPSOGL
      '
      Me.linkRangeD_DOPSOGL.AutoSize = True
      Me.linkRangeD_DOPSOGL.Location = New System.Drawing.Point(338, 131)
      Me.linkRangeD_DOPSOGL.Name = "linkRangeD_DOPSOGL"
      Me.linkRangeD_DOPSOGL.Size = New System.Drawing.Size(98, 13)
      Me.linkRangeD_DOPSOGL.TabIndex = 34
      Me.linkRangeD_DOPSOGL.TabStop = True
      Me.linkRangeD_DOPSOGL.Text = "указать диапазон"
      '
      'lbSeparatorD_DOPSOGL
      '
      Me.lbSeparatorD_DOPSOGL.BackColor = System.Drawing.Color.Silver
      Me.lbSeparatorD_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbSeparatorD_DOPSOGL.ForeColor = System.Drawing.Color.Black
      Me.lbSeparatorD_DOPSOGL.Location = New System.Drawing.Point(338, 127)
      Me.lbSeparatorD_DOPSOGL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbSeparatorD_DOPSOGL.Name = "lbSeparatorD_DOPSOGL"
      Me.lbSeparatorD_DOPSOGL.Size = New System.Drawing.Size(28, 20)
      Me.lbSeparatorD_DOPSOGL.TabIndex = 33
      Me.lbSeparatorD_DOPSOGL.Text = "—"
      Me.lbSeparatorD_DOPSOGL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.lbSeparatorD_DOPSOGL.Visible = False
      '
      'btnSelD_DOPSOGL_END
      '
      Me.btnSelD_DOPSOGL_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelD_DOPSOGL_END.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelD_DOPSOGL_END.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelD_DOPSOGL_END.Location = New System.Drawing.Point(478, 126)
      Me.btnSelD_DOPSOGL_END.Name = "btnSelD_DOPSOGL_END"
      Me.btnSelD_DOPSOGL_END.Size = New System.Drawing.Size(23, 22)
      Me.btnSelD_DOPSOGL_END.TabIndex = 32
      Me.btnSelD_DOPSOGL_END.TabStop = False
      Me.btnSelD_DOPSOGL_END.Visible = False
      '
      'tbD_DOPSOGL_END
      '
      Me.tbD_DOPSOGL_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_DOPSOGL_END.ForeColor = System.Drawing.Color.Black
      Me.tbD_DOPSOGL_END.Location = New System.Drawing.Point(372, 127)
      Me.tbD_DOPSOGL_END.MaxLength = 10
      Me.tbD_DOPSOGL_END.Name = "tbD_DOPSOGL_END"
      Me.tbD_DOPSOGL_END.Size = New System.Drawing.Size(100, 20)
      Me.tbD_DOPSOGL_END.TabIndex = 9
      Me.tbD_DOPSOGL_END.Visible = False
      '
      'linkRangeD_KONTR
      '
      Me.linkRangeD_KONTR.AutoSize = True
      Me.linkRangeD_KONTR.Location = New System.Drawing.Point(338, 83)
      Me.linkRangeD_KONTR.Name = "linkRangeD_KONTR"
      Me.linkRangeD_KONTR.Size = New System.Drawing.Size(98, 13)
      Me.linkRangeD_KONTR.TabIndex = 30
      Me.linkRangeD_KONTR.TabStop = True
      Me.linkRangeD_KONTR.Text = "указать диапазон"
      '
      'lbSeparatorD_KONTR
      '
      Me.lbSeparatorD_KONTR.BackColor = System.Drawing.Color.Silver
      Me.lbSeparatorD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbSeparatorD_KONTR.ForeColor = System.Drawing.Color.Black
      Me.lbSeparatorD_KONTR.Location = New System.Drawing.Point(338, 79)
      Me.lbSeparatorD_KONTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbSeparatorD_KONTR.Name = "lbSeparatorD_KONTR"
      Me.lbSeparatorD_KONTR.Size = New System.Drawing.Size(28, 20)
      Me.lbSeparatorD_KONTR.TabIndex = 27
      Me.lbSeparatorD_KONTR.Text = "—"
      Me.lbSeparatorD_KONTR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.lbSeparatorD_KONTR.Visible = False
      '
      'btnSelD_KONTR_END
      '
      Me.btnSelD_KONTR_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelD_KONTR_END.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelD_KONTR_END.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelD_KONTR_END.Location = New System.Drawing.Point(478, 78)
      Me.btnSelD_KONTR_END.Name = "btnSelD_KONTR_END"
      Me.btnSelD_KONTR_END.Size = New System.Drawing.Size(23, 22)
      Me.btnSelD_KONTR_END.TabIndex = 7
      Me.btnSelD_KONTR_END.TabStop = False
      Me.btnSelD_KONTR_END.Visible = False
      '
      'tbD_KONTR_END
      '
      Me.tbD_KONTR_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_KONTR_END.ForeColor = System.Drawing.Color.Black
      Me.tbD_KONTR_END.Location = New System.Drawing.Point(372, 79)
      Me.tbD_KONTR_END.MaxLength = 10
      Me.tbD_KONTR_END.Name = "tbD_KONTR_END"
      Me.tbD_KONTR_END.Size = New System.Drawing.Size(100, 20)
      Me.tbD_KONTR_END.TabIndex = 6
      Me.tbD_KONTR_END.Visible = False
      '
      'btnSelD_END
      '
      Me.btnSelD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelD_END.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelD_END.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelD_END.Location = New System.Drawing.Point(391, 175)
      Me.btnSelD_END.Name = "btnSelD_END"
      Me.btnSelD_END.Size = New System.Drawing.Size(23, 22)
      Me.btnSelD_END.TabIndex = 29
      Me.btnSelD_END.TabStop = False
      '
      'btnSelD_DOPSOGL
      '
      Me.btnSelD_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelD_DOPSOGL.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelD_DOPSOGL.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelD_DOPSOGL.Location = New System.Drawing.Point(309, 126)
      Me.btnSelD_DOPSOGL.Name = "btnSelD_DOPSOGL"
      Me.btnSelD_DOPSOGL.Size = New System.Drawing.Size(23, 22)
      Me.btnSelD_DOPSOGL.TabIndex = 28
      Me.btnSelD_DOPSOGL.TabStop = False
      '
      'btnSelD_KONTR
      '
      Me.btnSelD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelD_KONTR.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelD_KONTR.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelD_KONTR.Location = New System.Drawing.Point(309, 78)
      Me.btnSelD_KONTR.Name = "btnSelD_KONTR"
      Me.btnSelD_KONTR.Size = New System.Drawing.Size(23, 22)
      Me.btnSelD_KONTR.TabIndex = 4
      Me.btnSelD_KONTR.TabStop = False
      '
      'tbD_END
      '
      Me.tbD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_END.ForeColor = System.Drawing.Color.Black
      Me.tbD_END.Location = New System.Drawing.Point(285, 176)
      Me.tbD_END.MaxLength = 10
      Me.tbD_END.Name = "tbD_END"
      Me.tbD_END.Size = New System.Drawing.Size(100, 20)
      Me.tbD_END.TabIndex = 12
      '
      'lbD_END
      '
      Me.lbD_END.BackColor = System.Drawing.Color.Silver
      Me.lbD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbD_END.ForeColor = System.Drawing.Color.Black
      Me.lbD_END.Location = New System.Drawing.Point(6, 176)
      Me.lbD_END.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbD_END.Name = "lbD_END"
      Me.lbD_END.Size = New System.Drawing.Size(273, 20)
      Me.lbD_END.TabIndex = 26
      Me.lbD_END.Text = "Дата завершения исполнения обязательств"
      Me.lbD_END.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tbSUMK
      '
      Me.tbSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tbSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbSUMK.ForeColor = System.Drawing.Color.Black
      Me.tbSUMK.Location = New System.Drawing.Point(716, 151)
      Me.tbSUMK.MaxLength = 20
      Me.tbSUMK.Name = "tbSUMK"
      Me.tbSUMK.Size = New System.Drawing.Size(147, 20)
      Me.tbSUMK.TabIndex = 11
      '
      'lbSUMK
      '
      Me.lbSUMK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.lbSUMK.BackColor = System.Drawing.Color.Silver
      Me.lbSUMK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbSUMK.ForeColor = System.Drawing.Color.Black
      Me.lbSUMK.Location = New System.Drawing.Point(598, 151)
      Me.lbSUMK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbSUMK.Name = "lbSUMK"
      Me.lbSUMK.Size = New System.Drawing.Size(112, 20)
      Me.lbSUMK.TabIndex = 24
      Me.lbSUMK.Text = "Сумма"
      Me.lbSUMK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'cmbNAMEV
      '
      Me.cmbNAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.cmbNAMEV.DisplayMember = "NAMEV"
      Me.cmbNAMEV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.cmbNAMEV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.cmbNAMEV.FormattingEnabled = True
      Me.cmbNAMEV.Location = New System.Drawing.Point(285, 151)
      Me.cmbNAMEV.Name = "cmbNAMEV"
      Me.cmbNAMEV.Size = New System.Drawing.Size(307, 21)
      Me.cmbNAMEV.TabIndex = 12
      Me.cmbNAMEV.TabStop = False
      Me.cmbNAMEV.ValueMember = "KOD"
      '
      'cmbKVALK
      '
      Me.cmbKVALK.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
      Me.cmbKVALK.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
      Me.cmbKVALK.DisplayMember = "KOD"
      Me.cmbKVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.cmbKVALK.FormattingEnabled = True
      Me.cmbKVALK.Location = New System.Drawing.Point(203, 151)
      Me.cmbKVALK.MaxLength = 3
      Me.cmbKVALK.Name = "cmbKVALK"
      Me.cmbKVALK.Size = New System.Drawing.Size(76, 21)
      Me.cmbKVALK.TabIndex = 10
      Me.cmbKVALK.ValueMember = "KOD"
      '
      'lbKVALK
      '
      Me.lbKVALK.BackColor = System.Drawing.Color.Silver
      Me.lbKVALK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbKVALK.ForeColor = System.Drawing.Color.Black
      Me.lbKVALK.Location = New System.Drawing.Point(6, 151)
      Me.lbKVALK.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbKVALK.Name = "lbKVALK"
      Me.lbKVALK.Size = New System.Drawing.Size(191, 20)
      Me.lbKVALK.TabIndex = 21
      Me.lbKVALK.Text = "Код валюты"
      Me.lbKVALK.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tbD_DOPSOGL
      '
      Me.tbD_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_DOPSOGL.ForeColor = System.Drawing.Color.Black
      Me.tbD_DOPSOGL.Location = New System.Drawing.Point(203, 127)
      Me.tbD_DOPSOGL.MaxLength = 10
      Me.tbD_DOPSOGL.Name = "tbD_DOPSOGL"
      Me.tbD_DOPSOGL.Size = New System.Drawing.Size(100, 20)
      Me.tbD_DOPSOGL.TabIndex = 8
      '
      'lbD_DOPSOGL
      '
      Me.lbD_DOPSOGL.BackColor = System.Drawing.Color.Silver
      Me.lbD_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbD_DOPSOGL.ForeColor = System.Drawing.Color.Black
      Me.lbD_DOPSOGL.Location = New System.Drawing.Point(6, 127)
      Me.lbD_DOPSOGL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbD_DOPSOGL.Name = "lbD_DOPSOGL"
      Me.lbD_DOPSOGL.Size = New System.Drawing.Size(191, 20)
      Me.lbD_DOPSOGL.TabIndex = 19
      Me.lbD_DOPSOGL.Text = "Дата доп. соглашения"
      Me.lbD_DOPSOGL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tbN_DOPSOGL
      '
      Me.tbN_DOPSOGL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tbN_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbN_DOPSOGL.ForeColor = System.Drawing.Color.Black
      Me.tbN_DOPSOGL.Location = New System.Drawing.Point(203, 103)
      Me.tbN_DOPSOGL.MaxLength = 100
      Me.tbN_DOPSOGL.Name = "tbN_DOPSOGL"
      Me.tbN_DOPSOGL.Size = New System.Drawing.Size(660, 20)
      Me.tbN_DOPSOGL.TabIndex = 7
      '
      'lbN_DOPSOGL
      '
      Me.lbN_DOPSOGL.BackColor = System.Drawing.Color.Silver
      Me.lbN_DOPSOGL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbN_DOPSOGL.ForeColor = System.Drawing.Color.Black
      Me.lbN_DOPSOGL.Location = New System.Drawing.Point(6, 103)
      Me.lbN_DOPSOGL.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbN_DOPSOGL.Name = "lbN_DOPSOGL"
      Me.lbN_DOPSOGL.Size = New System.Drawing.Size(191, 20)
      Me.lbN_DOPSOGL.TabIndex = 17
      Me.lbN_DOPSOGL.Text = "Номер доп. соглашения"
      Me.lbN_DOPSOGL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tbD_KONTR
      '
      Me.tbD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_KONTR.ForeColor = System.Drawing.Color.Black
      Me.tbD_KONTR.Location = New System.Drawing.Point(203, 79)
      Me.tbD_KONTR.MaxLength = 10
      Me.tbD_KONTR.Name = "tbD_KONTR"
      Me.tbD_KONTR.Size = New System.Drawing.Size(100, 20)
      Me.tbD_KONTR.TabIndex = 5
      '
      'lbD_KONTR
      '
      Me.lbD_KONTR.BackColor = System.Drawing.Color.Silver
      Me.lbD_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbD_KONTR.ForeColor = System.Drawing.Color.Black
      Me.lbD_KONTR.Location = New System.Drawing.Point(6, 79)
      Me.lbD_KONTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbD_KONTR.Name = "lbD_KONTR"
      Me.lbD_KONTR.Size = New System.Drawing.Size(191, 20)
      Me.lbD_KONTR.TabIndex = 15
      Me.lbD_KONTR.Text = "Дата"
      Me.lbD_KONTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tbN_KONTR
      '
      Me.tbN_KONTR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tbN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbN_KONTR.ForeColor = System.Drawing.Color.Black
      Me.tbN_KONTR.Location = New System.Drawing.Point(203, 55)
      Me.tbN_KONTR.MaxLength = 100
      Me.tbN_KONTR.Name = "tbN_KONTR"
      Me.tbN_KONTR.Size = New System.Drawing.Size(660, 20)
      Me.tbN_KONTR.TabIndex = 4
      '
      'lbN_KONTR
      '
      Me.lbN_KONTR.BackColor = System.Drawing.Color.Silver
      Me.lbN_KONTR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbN_KONTR.ForeColor = System.Drawing.Color.Black
      Me.lbN_KONTR.Location = New System.Drawing.Point(6, 55)
      Me.lbN_KONTR.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbN_KONTR.Name = "lbN_KONTR"
      Me.lbN_KONTR.Size = New System.Drawing.Size(191, 20)
      Me.lbN_KONTR.TabIndex = 13
      Me.lbN_KONTR.Text = "Номер"
      Me.lbN_KONTR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tbD_U_ISB_ID
      '
      Me.tbD_U_ISB_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.tbD_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbD_U_ISB_ID.ForeColor = System.Drawing.Color.Black
      Me.tbD_U_ISB_ID.Location = New System.Drawing.Point(203, 7)
      Me.tbD_U_ISB_ID.MaxLength = 40
      Me.tbD_U_ISB_ID.Name = "tbD_U_ISB_ID"
      Me.tbD_U_ISB_ID.Size = New System.Drawing.Size(660, 20)
      Me.tbD_U_ISB_ID.TabIndex = 1
      '
      'lbD_U_ISB_ID
      '
      Me.lbD_U_ISB_ID.BackColor = System.Drawing.Color.Silver
      Me.lbD_U_ISB_ID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbD_U_ISB_ID.ForeColor = System.Drawing.Color.Black
      Me.lbD_U_ISB_ID.Location = New System.Drawing.Point(6, 7)
      Me.lbD_U_ISB_ID.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbD_U_ISB_ID.Name = "lbD_U_ISB_ID"
      Me.lbD_U_ISB_ID.Size = New System.Drawing.Size(191, 20)
      Me.lbD_U_ISB_ID.TabIndex = 12
      Me.lbD_U_ISB_ID.Text = "Уникальный идентификатор"
      Me.lbD_U_ISB_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'tabUK
      '
      Me.tabUK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.tabUK.Controls.Add(Me.btnClearPS)
      Me.tabUK.Controls.Add(Me.btnFindPS)
      Me.tabUK.Controls.Add(Me.linkRangePS_D_LOAD)
      Me.tabUK.Controls.Add(Me.lbSeparatorPS_D_LOAD)
      Me.tabUK.Controls.Add(Me.btnSelPS_D_LOAD_END)
      Me.tabUK.Controls.Add(Me.tbPS_D_LOAD_END)
      Me.tabUK.Controls.Add(Me.btnSelPS_D_LOAD)
      Me.tabUK.Controls.Add(Me.tbPS_D_LOAD)
      Me.tabUK.Controls.Add(Me.lbPS_D_LOAD)
      Me.tabUK.Controls.Add(Me.gbPS)
      Me.tabUK.Controls.Add(Me.linkRangeD_CLOSE)
      Me.tabUK.Controls.Add(Me.lbSeparatorD_CLOSE)
      Me.tabUK.Controls.Add(Me.btnSelD_CLOSE_END)
      Me.tabUK.Controls.Add(Me.tbD_CLOSE_END)
      Me.tabUK.Controls.Add(Me.btnSelD_CLOSE)
      Me.tabUK.Controls.Add(Me.linkRangePS_D_END)
      Me.tabUK.Controls.Add(Me.lbSeparatorPS_D_END)
      Me.tabUK.Controls.Add(Me.btnSelPS_D_END_END)
      Me.tabUK.Controls.Add(Me.tbPS_D_END_END)
      Me.tabUK.Controls.Add(Me.btnSelPS_D_END)
      Me.tabUK.Controls.Add(Me.linkRangePS_D_KONTR)
      Me.tabUK.Controls.Add(Me.lbSeparatorPS_D_KONTR)
      Me.tabUK.Controls.Add(Me.btnSelPS_D_KONTR_END)
      Me.tabUK.Controls.Add(Me.tbPS_D_KONTR_END)
      Me.tabUK.Controls.Add(Me.btnSelPS_D_KONTR)
      Me.tabUK.Controls.Add(Me.tbD_CLOSE)
      Me.tabUK.Controls.Add(Me.lbD_CLOSE)
      Me.tabUK.Controls.Add(Me.tbPS_D_END)
      Me.tabUK.Controls.Add(Me.lbPS_D_END)
      Me.tabUK.Controls.Add(Me.cmbPS_NAMEV)
      Me.tabUK.Controls.Add(Me.cmbPS_KVALK)
      Me.tabUK.Controls.Add(Me.lbPS_KVALK)
      Me.tabUK.Controls.Add(Me.tbPS_D_KONTR)
      Me.tabUK.Controls.Add(Me.lbPS_D_KONTR)
      Me.tabUK.Controls.Add(Me.tbPS_N_KONTR)
      Me.tabUK.Controls.Add(Me.lbPS_N_KONTR)
      Me.tabUK.Controls.Add(Me.tbPR_RES)
      Me.tabUK.Controls.Add(Me.tbContractCode)
      Me.tabUK.Controls.Add(Me.tbRegN2)
      Me.tabUK.Controls.Add(Me.tbRegN1)
      Me.tabUK.Controls.Add(Me.tbN_PS)
      Me.tabUK.Controls.Add(Me.lbN_PSSeparator_4)
      Me.tabUK.Controls.Add(Me.lbN_PSSeparator_3)
      Me.tabUK.Controls.Add(Me.lbN_PSSeparator_2)
      Me.tabUK.Controls.Add(Me.lbN_PSSeparator_1)
      Me.tabUK.Controls.Add(Me.lbN_PS)
      Me.tabUK.Controls.Add(Me.tbPS_U_ISB_ID)
      Me.tabUK.Controls.Add(Me.lbPS_U_ISB_ID)
      Me.tabUK.Location = New System.Drawing.Point(4, 25)
      Me.tabUK.Name = "tabUK"
      Me.tabUK.Size = New System.Drawing.Size(871, 457)
      Me.tabUK.TabIndex = 2
      Me.tabUK.Text = "Учтённый контракт (договор)"
      '
      'btnClearPS
      '
      Me.btnClearPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnClearPS.Location = New System.Drawing.Point(789, 180)
      Me.btnClearPS.Name = "btnClearPS"
      Me.btnClearPS.Size = New System.Drawing.Size(75, 23)
      Me.btnClearPS.TabIndex = 18
      Me.btnClearPS.TabStop = False
      Me.btnClearPS.Text = "Очистить"
      Me.btnClearPS.UseVisualStyleBackColor = True
      '
      'btnFindPS
      '
      Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnFindPS.Location = New System.Drawing.Point(708, 180)
      Me.btnFindPS.Name = "btnFindPS"
      Me.btnFindPS.Size = New System.Drawing.Size(75, 23)
      Me.btnFindPS.TabIndex = 17
      Me.btnFindPS.Text = "Найти"
      Me.btnFindPS.UseVisualStyleBackColor = True
      '
      'linkRangePS_D_LOAD
      '
      Me.linkRangePS_D_LOAD.AutoSize = True
      Me.linkRangePS_D_LOAD.Location = New System.Drawing.Point(338, 35)
      Me.linkRangePS_D_LOAD.Name = "linkRangePS_D_LOAD"
      Me.linkRangePS_D_LOAD.Size = New System.Drawing.Size(98, 13)
      Me.linkRangePS_D_LOAD.TabIndex = 61
      Me.linkRangePS_D_LOAD.TabStop = True
      Me.linkRangePS_D_LOAD.Text = "указать диапазон"
      '
      'lbSeparatorPS_D_LOAD
      '
      Me.lbSeparatorPS_D_LOAD.BackColor = System.Drawing.Color.Silver
      Me.lbSeparatorPS_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbSeparatorPS_D_LOAD.ForeColor = System.Drawing.Color.Black
      Me.lbSeparatorPS_D_LOAD.Location = New System.Drawing.Point(338, 31)
      Me.lbSeparatorPS_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbSeparatorPS_D_LOAD.Name = "lbSeparatorPS_D_LOAD"
      Me.lbSeparatorPS_D_LOAD.Size = New System.Drawing.Size(28, 20)
      Me.lbSeparatorPS_D_LOAD.TabIndex = 60
      Me.lbSeparatorPS_D_LOAD.Text = "—"
      Me.lbSeparatorPS_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      Me.lbSeparatorPS_D_LOAD.Visible = False
      '
      'btnSelPS_D_LOAD_END
      '
      Me.btnSelPS_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelPS_D_LOAD_END.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelPS_D_LOAD_END.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelPS_D_LOAD_END.Location = New System.Drawing.Point(478, 30)
      Me.btnSelPS_D_LOAD_END.Name = "btnSelPS_D_LOAD_END"
      Me.btnSelPS_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
      Me.btnSelPS_D_LOAD_END.TabIndex = 58
      Me.btnSelPS_D_LOAD_END.TabStop = False
      Me.btnSelPS_D_LOAD_END.Visible = False
      '
      'tbPS_D_LOAD_END
      '
      Me.tbPS_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbPS_D_LOAD_END.ForeColor = System.Drawing.Color.Black
      Me.tbPS_D_LOAD_END.Location = New System.Drawing.Point(372, 31)
      Me.tbPS_D_LOAD_END.MaxLength = 10
      Me.tbPS_D_LOAD_END.Name = "tbPS_D_LOAD_END"
      Me.tbPS_D_LOAD_END.Size = New System.Drawing.Size(100, 20)
      Me.tbPS_D_LOAD_END.TabIndex = 3
      Me.tbPS_D_LOAD_END.Visible = False
      '
      'btnSelPS_D_LOAD
      '
      Me.btnSelPS_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.btnSelPS_D_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
      Me.btnSelPS_D_LOAD.Image = My.Resources.Resources.img_Calendar_16x16
      Me.btnSelPS_D_LOAD.Location = New System.Drawing.Point(309, 30)
      Me.btnSelPS_D_LOAD.Name = "btnSelPS_D_LOAD"
      Me.btnSelPS_D_LOAD.Size = New System.Drawing.Size(23, 22)
      Me.btnSelPS_D_LOAD.TabIndex = 56
      Me.btnSelPS_D_LOAD.TabStop = False
      '
      'tbPS_D_LOAD
      '
      Me.tbPS_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.tbPS_D_LOAD.ForeColor = System.Drawing.Color.Black
      Me.tbPS_D_LOAD.Location = New System.Drawing.Point(203, 31)
      Me.tbPS_D_LOAD.MaxLength = 10
      Me.tbPS_D_LOAD.Name = "tbPS_D_LOAD"
      Me.tbPS_D_LOAD.Size = New System.Drawing.Size(100, 20)
      Me.tbPS_D_LOAD.TabIndex = 2
      '
      'lbPS_D_LOAD
      '
      Me.lbPS_D_LOAD.BackColor = System.Drawing.Color.Silver
      Me.lbPS_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      Me.lbPS_D_LOAD.ForeColor = System.Drawing.Color.Black
      Me.lbPS_D_LOAD.Location = New System.Drawing.Point(6, 31)
      Me.lbPS_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
      Me.lbPS_D_LOAD.Name = "lbPS_D_LOAD"
      Me.lbPS_D_LOAD.Size = New System.Drawing.Size(191, 20)
      Me.lbPS_D_LOAD.TabIndex = 59
      Me.lbPS_D_LOAD.Text = "Дата загрузки из АБС"
      Me.lbPS_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
      '
      'gbPS
      '
      Me.gbPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                  Or System.Windows.Forms.AnchorStyles.Left) _
                  Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.gbPS.Controls.Add(Me.GridUK)
      Me.gbPS.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
      Me.gbPS.Location = New System.Drawing.Point(2, 203)
      Me.gbPS.Name = "gbPS"
      Me.gbPS.Size = New System.Drawing.Size(865, 250)
      Me.gbPS.TabIndex = 54
      Me.gbPS.TabStop = False
      Me.gbPS.Text = "Список соответствующих УК"
      '
      'GridUK
      '
      Me.GridUK.AllowUserToAddRows = False
      Me.GridUK.AllowUserToDeleteRows = False
      Me.GridUK.AllowUserToOrderColumns = True
      Me.GridUK.AllowUserToResizeRows = False
      DataGridViewCellStyle46.BackColor = System.Drawing.Color.LightGray
      Me.GridUK.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
      Me.GridUK.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
      Me.GridUK.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.GridUK.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
      DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
      DataGridViewCellStyle47.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      DataGridViewCellStyle47.ForeColor = System.Drawing.SystemColors.WindowText
      DataGridViewCellStyle47.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle47.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
      Me.GridUK.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
      Me.GridUK.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
      Me.GridUK.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PS_RESIDENT_ID, Me.PS_ID, Me.IS_CONTRACT, Me.PS_PR_CLOSE, Me.PS_PR_LOAD, Me.PS_NAMER, Me.PS_TYPE, Me.ACT, Me.NAMEB_OFORM, Me.PS_N_PS, Me.PS_D_PS, Me.D_PRED, Me.PS_NAMEP, Me.PS_KODS, Me.PS_KODS_NAME, Me.PS_N_KONTR, Me.PS_D_KONTR, Me.PS_KVALK, Me.PS_SUMK, Me.PS_D_END, Me.PS_R3_G7, Me.GridViewTextBoxColumn12, Me.GridViewTextBoxColumn13, Me.PS_CHECK_321P, Me.D_OFORM_PEREVOD, Me.PS_D_CLOSE, Me.O_CLOSE, Me.N_PS_MOD_LAST, Me.D_PS_MOD_LAST, Me.N_PS_DR, Me.F1_VBK_R7_2_1_PRIZ, Me.F1_7_2_KOD_DAYS, Me.F2_R61_G1___F2_R8_1_G1, Me.F2_R61_G2___F2_R8_1_G2, Me.F2_R61_G3___F2_R8_1_G3, Me.F2_R61_G4___F2_R8_1_G4, Me.F2_R62_G1___F2_R8_3_G1, Me.F2_R62_G2___F2_R8_3_G2, Me.F2_R66_INVEST___F2_R9_3_INVEST, Me.F2_R67_SUM___F2_R9_4_SUM, Me.GridViewTextBoxColumn15, Me.PR_SALDO, Me.PS_D_LOAD, Me.PS_D_AUTHORISE, Me.GridViewTextBoxColumn18, Me.PRIZ_138, Me.PRIZ_NOT_USE})
      Me.GridUK.ContextMenuOnRows = Me.cntMnuGrid
      DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
      DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Window
      DataGridViewCellStyle48.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
      DataGridViewCellStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
      DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
      DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
      DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
      Me.GridUK.DefaultCellStyle = DataGridViewCellStyle48
      Me.GridUK.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridUK.Legend = Nothing
      Me.GridUK.Location = New System.Drawing.Point(3, 16)
      Me.GridUK.Name = "GridUK"
      Me.GridUK.ReadOnly = True
      Me.GridUK.RowHeadersVisible = False
      Me.GridUK.RowHeadersWidth = 45
      Me.GridUK.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
      DataGridViewCellStyle49.BackColor = System.Drawing.Color.WhiteSmoke
      Me.GridUK.RowsDefaultCellStyle = DataGridViewCellStyle49
      Me.GridUK.RowTemplate.Height = 19
      Me.GridUK.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
      Me.GridUK.Size = New System.Drawing.Size(859, 231)
      Me.GridUK.TabIndex = 1
      Me.GridUK.TabStop = False
      '
      'PS_RESIDENT_ID
      '
      Me.PS_RESIDENT_ID.AllowUserToSee = False
      Me.PS_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.PS_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.PS_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
      DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.PS_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle50
      Me.PS_RESIDENT_ID.HeaderText = "RESIDENT_ID"
      Me.PS_RESIDENT_ID.IsPrimaryKey = True
      Me.PS_RESIDENT_ID.Name = "PS_RESIDENT_ID"
      Me.PS_RESIDENT_ID.ReadOnly = True
      Me.PS_RESIDENT_ID.Visible = False
      '
      'PS_ID
      '
      Me.PS_ID.AllowUserToSee = False
      Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.PS_ID.DataPropertyName = "PS_ID"
      DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle51
      Me.PS_ID.HeaderText = "PS_ID"
      Me.PS_ID.IsPrimaryKey = True
      Me.PS_ID.Name = "PS_ID"
      Me.PS_ID.ReadOnly = True
      Me.PS_ID.Visible = False
      '
      'IS_CONTRACT
      '
      Me.IS_CONTRACT.AllowUserToSee = False
      Me.IS_CONTRACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
      Me.IS_CONTRACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
      Me.IS_CONTRACT.DataPropertyName = "IS_CONTRACT"
   End Sub

End Class
