Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'IS_CONTRACT
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IS_CONTRACT.DefaultCellStyle = DataGridViewCellStyle1
        Me.IS_CONTRACT.HeaderText = "IS_CONTRACT"
        Me.IS_CONTRACT.Name = "IS_CONTRACT"
        Me.IS_CONTRACT.ReadOnly = True
        Me.IS_CONTRACT.Visible = False
        '
        'PS_PR_CLOSE
        '
        Me.PS_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_PR_CLOSE.ColumnHeaderVisible = False
        Me.PS_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.NullValue = Nothing
        Me.PS_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle13
        Me.PS_PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.PS_PR_CLOSE.Image = Global.ELSANOR.My.Resources.Resources.img_Lock_16x16
        Me.PS_PR_CLOSE.Name = "PS_PR_CLOSE"
        Me.PS_PR_CLOSE.ReadOnly = True
        Me.PS_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PS_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PS_PR_CLOSE.Width = 30
        '
        'PS_PR_LOAD
        '
        Me.PS_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_PR_LOAD.ColumnHeaderVisible = False
        Me.PS_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.NullValue = Nothing
        Me.PS_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle14
        Me.PS_PR_LOAD.HeaderText = "Загружен из АБС"
        Me.PS_PR_LOAD.Image = Global.ELSANOR.My.Resources.Resources.img_Load_16x16
        Me.PS_PR_LOAD.Name = "PS_PR_LOAD"
        Me.PS_PR_LOAD.ReadOnly = True
        Me.PS_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PS_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PS_PR_LOAD.Width = 30
        '
        'PS_NAMER
        '
        Me.PS_NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_NAMER.DataPropertyName = "NAMER_FOR_LIST"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_NAMER.DefaultCellStyle = DataGridViewCellStyle15
        Me.PS_NAMER.HeaderText = "Наименование Клиента Банка"
        Me.PS_NAMER.Name = "PS_NAMER"
        Me.PS_NAMER.ReadOnly = True
        Me.PS_NAMER.Width = 240
        '
        'PS_TYPE
        '
        Me.PS_TYPE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_TYPE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_TYPE.DataPropertyName = "PS_TYPE"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_TYPE.DefaultCellStyle = DataGridViewCellStyle16
        Me.PS_TYPE.HeaderText = "Тип документа"
        Me.PS_TYPE.Name = "PS_TYPE"
        Me.PS_TYPE.ReadOnly = True
        Me.PS_TYPE.Width = 70
        '
        'ACT
        '
        Me.ACT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ACT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ACT.DataPropertyName = "ACT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ACT.DefaultCellStyle = DataGridViewCellStyle17
        Me.ACT.HeaderText = "Нормативный правовой акт Банка России"
        Me.ACT.Name = "ACT"
        Me.ACT.ReadOnly = True
        Me.ACT.Width = 90
        '
        'NAMEB_OFORM
        '
        Me.NAMEB_OFORM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMEB_OFORM.DataPropertyName = "NAMEB_OFORM"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMEB_OFORM.DefaultCellStyle = DataGridViewCellStyle18
        Me.NAMEB_OFORM.HeaderText = "Наименование банка УК ( ПС )"
        Me.NAMEB_OFORM.Name = "NAMEB_OFORM"
        Me.NAMEB_OFORM.ReadOnly = True
        Me.NAMEB_OFORM.Visible = False
        Me.NAMEB_OFORM.Width = 265
        '
        'PS_N_PS
        '
        Me.PS_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_N_PS.DefaultCellStyle = DataGridViewCellStyle19
        Me.PS_N_PS.HeaderText = "Номер УК ( ПС )"
        Me.PS_N_PS.Name = "PS_N_PS"
        Me.PS_N_PS.ReadOnly = True
        Me.PS_N_PS.Width = 143
        '
        'PS_D_PS
        '
        Me.PS_D_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.PS_D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "dd.MM.yyyy"
        Me.PS_D_PS.DefaultCellStyle = DataGridViewCellStyle20
        Me.PS_D_PS.HeaderText = "Дата постановки на учёт"
        Me.PS_D_PS.Name = "PS_D_PS"
        Me.PS_D_PS.ReadOnly = True
        Me.PS_D_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_D_PS.Width = 85
        '
        'D_PRED
        '
        Me.D_PRED.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PRED.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PRED.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PRED.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PRED.DataPropertyName = "D_PRED"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd.MM.yyyy"
        Me.D_PRED.DefaultCellStyle = DataGridViewCellStyle21
        Me.D_PRED.HeaderText = "Дата представления документов"
        Me.D_PRED.Name = "D_PRED"
        Me.D_PRED.ReadOnly = True
        Me.D_PRED.Visible = False
        Me.D_PRED.Width = 98
        '
        'PS_NAMEP
        '
        Me.PS_NAMEP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_NAMEP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_NAMEP.DataPropertyName = "NAMEP"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_NAMEP.DefaultCellStyle = DataGridViewCellStyle22
        Me.PS_NAMEP.HeaderText = "Наименование основного нерезидента"
        Me.PS_NAMEP.Name = "PS_NAMEP"
        Me.PS_NAMEP.ReadOnly = True
        Me.PS_NAMEP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_NAMEP.Visible = False
        Me.PS_NAMEP.Width = 195
        '
        'PS_KODS
        '
        Me.PS_KODS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_KODS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_KODS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_KODS.DataPropertyName = "KODS"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_KODS.DefaultCellStyle = DataGridViewCellStyle23
        Me.PS_KODS.HeaderText = "Код страны основного нерезидента"
        Me.PS_KODS.Name = "PS_KODS"
        Me.PS_KODS.ReadOnly = True
        Me.PS_KODS.Visible = False
        Me.PS_KODS.Width = 90
        '
        'PS_KODS_NAME
        '
        Me.PS_KODS_NAME.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_KODS_NAME.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_KODS_NAME.DataPropertyName = "KODS_NAME"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_KODS_NAME.DefaultCellStyle = DataGridViewCellStyle24
        Me.PS_KODS_NAME.HeaderText = "Наименование страны основного нерезидента"
        Me.PS_KODS_NAME.Name = "PS_KODS_NAME"
        Me.PS_KODS_NAME.ReadOnly = True
        Me.PS_KODS_NAME.Visible = False
        Me.PS_KODS_NAME.Width = 192
        '
        'PS_N_KONTR
        '
        Me.PS_N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PS_N_KONTR.DefaultCellStyle = DataGridViewCellStyle25
        Me.PS_N_KONTR.HeaderText = "Номер контракта (договора)"
        Me.PS_N_KONTR.Name = "PS_N_KONTR"
        Me.PS_N_KONTR.ReadOnly = True
        Me.PS_N_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_N_KONTR.Width = 130
        '
        'PS_D_KONTR
        '
        Me.PS_D_KONTR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_D_KONTR.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.PS_D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Format = "dd.MM.yyyy"
        Me.PS_D_KONTR.DefaultCellStyle = DataGridViewCellStyle26
        Me.PS_D_KONTR.HeaderText = "Дата контракта (договора)"
        Me.PS_D_KONTR.Name = "PS_D_KONTR"
        Me.PS_D_KONTR.ReadOnly = True
        Me.PS_D_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_D_KONTR.Width = 83
        '
        'PS_KVALK
        '
        Me.PS_KVALK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_KVALK.DefaultCellStyle = DataGridViewCellStyle27
        Me.PS_KVALK.HeaderText = "Код валюты контракта (договора)"
        Me.PS_KVALK.Name = "PS_KVALK"
        Me.PS_KVALK.ReadOnly = True
        Me.PS_KVALK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_KVALK.Width = 98
        '
        'PS_SUMK
        '
        Me.PS_SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PS_SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_SUMK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.PS_SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle28.Format = "N2"
        Me.PS_SUMK.DefaultCellStyle = DataGridViewCellStyle28
        Me.PS_SUMK.HeaderText = "Сумма контракта (договора)"
        Me.PS_SUMK.Name = "PS_SUMK"
        Me.PS_SUMK.ReadOnly = True
        Me.PS_SUMK.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'PS_D_END
        '
        Me.PS_D_END.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_D_END.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.PS_D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Format = "dd.MM.yyyy"
        Me.PS_D_END.DefaultCellStyle = DataGridViewCellStyle29
        Me.PS_D_END.HeaderText = "Дата завершения исполнения обязательств"
        Me.PS_D_END.Name = "PS_D_END"
        Me.PS_D_END.ReadOnly = True
        Me.PS_D_END.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_D_END.Width = 124
        '
        'PS_R3_G7
        '
        Me.PS_R3_G7.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.PS_R3_G7.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_R3_G7.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.PS_R3_G7.DataPropertyName = "R3_G7"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.Format = "N2"
        Me.PS_R3_G7.DefaultCellStyle = DataGridViewCellStyle30
        Me.PS_R3_G7.HeaderText = "Зачисление на счета за рубежом"
        Me.PS_R3_G7.Name = "PS_R3_G7"
        Me.PS_R3_G7.ReadOnly = True
        Me.PS_R3_G7.Visible = False
        Me.PS_R3_G7.Width = 116
        '
        'GridViewTextBoxColumn12
        '
        Me.GridViewTextBoxColumn12.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn12.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn12.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.GridViewTextBoxColumn12.DataPropertyName = "F2_R3_G8"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N2"
        Me.GridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle31
        Me.GridViewTextBoxColumn12.HeaderText = "Погашение за счёт валютной выручки"
        Me.GridViewTextBoxColumn12.Name = "GridViewTextBoxColumn12"
        Me.GridViewTextBoxColumn12.ReadOnly = True
        Me.GridViewTextBoxColumn12.Visible = False
        Me.GridViewTextBoxColumn12.Width = 117
        '
        'GridViewTextBoxColumn13
        '
        Me.GridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn13.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn13.DataPropertyName = "F2_R3_G10___F2_R3_1_G9"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle32
        Me.GridViewTextBoxColumn13.HeaderText = "Код срока привлечения (предоставления)"
        Me.GridViewTextBoxColumn13.Name = "GridViewTextBoxColumn13"
        Me.GridViewTextBoxColumn13.ReadOnly = True
        Me.GridViewTextBoxColumn13.Visible = False
        Me.GridViewTextBoxColumn13.Width = 104
        '
        'PS_CHECK_321P
        '
        Me.PS_CHECK_321P.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_CHECK_321P.DataPropertyName = "CHECK_321P"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.NullValue = Nothing
        Me.PS_CHECK_321P.DefaultCellStyle = DataGridViewCellStyle33
        Me.PS_CHECK_321P.HeaderText = "Контракт (договор) находится под особым контролем"
        Me.PS_CHECK_321P.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PS_CHECK_321P.MinimumWidth = 25
        Me.PS_CHECK_321P.Name = "PS_CHECK_321P"
        Me.PS_CHECK_321P.ReadOnly = True
        Me.PS_CHECK_321P.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_CHECK_321P.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PS_CHECK_321P.Width = 140
        '
        'D_OFORM_PEREVOD
        '
        Me.D_OFORM_PEREVOD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_OFORM_PEREVOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OFORM_PEREVOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OFORM_PEREVOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OFORM_PEREVOD.DataPropertyName = "D_OFORM_PEREVOD"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "dd.MM.yyyy"
        Me.D_OFORM_PEREVOD.DefaultCellStyle = DataGridViewCellStyle34
        Me.D_OFORM_PEREVOD.HeaderText = "Дата принятия на обслуживание"
        Me.D_OFORM_PEREVOD.Name = "D_OFORM_PEREVOD"
        Me.D_OFORM_PEREVOD.ReadOnly = True
        Me.D_OFORM_PEREVOD.Width = 89
        '
        'PS_D_CLOSE
        '
        Me.PS_D_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_D_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_D_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_D_CLOSE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.PS_D_CLOSE.DataPropertyName = "D_CLOSE"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "dd.MM.yyyy"
        Me.PS_D_CLOSE.DefaultCellStyle = DataGridViewCellStyle35
        Me.PS_D_CLOSE.HeaderText = "Дата снятия с учёта"
        Me.PS_D_CLOSE.Name = "PS_D_CLOSE"
        Me.PS_D_CLOSE.ReadOnly = True
        Me.PS_D_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PS_D_CLOSE.Width = 89
        '
        'O_CLOSE
        '
        Me.O_CLOSE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.O_CLOSE.DataPropertyName = "O_CLOSE"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.O_CLOSE.DefaultCellStyle = DataGridViewCellStyle36
        Me.O_CLOSE.HeaderText = "Основание снятия с учёта"
        Me.O_CLOSE.Name = "O_CLOSE"
        Me.O_CLOSE.ReadOnly = True
        Me.O_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.O_CLOSE.Width = 89
        '
        'N_PS_MOD_LAST
        '
        Me.N_PS_MOD_LAST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_MOD_LAST.DataPropertyName = "N_PS_MOD_LAST"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle37
        Me.N_PS_MOD_LAST.HeaderText = "Порядковый номер изменений раздела I ВБК"
        Me.N_PS_MOD_LAST.Name = "N_PS_MOD_LAST"
        Me.N_PS_MOD_LAST.ReadOnly = True
        Me.N_PS_MOD_LAST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS_MOD_LAST.Width = 133
        '
        'D_PS_MOD_LAST
        '
        Me.D_PS_MOD_LAST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PS_MOD_LAST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS_MOD_LAST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS_MOD_LAST.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS_MOD_LAST.DataPropertyName = "D_PS_MOD_LAST"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "dd.MM.yyyy"
        Me.D_PS_MOD_LAST.DefaultCellStyle = DataGridViewCellStyle38
        Me.D_PS_MOD_LAST.HeaderText = "Дата внесения изменений в раздел I ВБК"
        Me.D_PS_MOD_LAST.Name = "D_PS_MOD_LAST"
        Me.D_PS_MOD_LAST.ReadOnly = True
        Me.D_PS_MOD_LAST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.D_PS_MOD_LAST.Width = 110
        '
        'N_PS_DR
        '
        Me.N_PS_DR.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_PS_DR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS_DR.DataPropertyName = "N_PS_DR"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS_DR.DefaultCellStyle = DataGridViewCellStyle39
        Me.N_PS_DR.HeaderText = "Ранее присвоенный номер УК ( ПС )"
        Me.N_PS_DR.Name = "N_PS_DR"
        Me.N_PS_DR.ReadOnly = True
        Me.N_PS_DR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_PS_DR.Visible = False
        Me.N_PS_DR.Width = 145
        '
        'F1_VBK_R7_2_1_PRIZ
        '
        Me.F1_VBK_R7_2_1_PRIZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F1_VBK_R7_2_1_PRIZ.DataPropertyName = "F1_VBK_R7_2_1_PRIZ"
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.NullValue = Nothing
        Me.F1_VBK_R7_2_1_PRIZ.DefaultCellStyle = DataGridViewCellStyle40
        Me.F1_VBK_R7_2_1_PRIZ.HeaderText = "Содержит условия пункта 8.5 181-И"
        Me.F1_VBK_R7_2_1_PRIZ.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.F1_VBK_R7_2_1_PRIZ.MinimumWidth = 25
        Me.F1_VBK_R7_2_1_PRIZ.Name = "F1_VBK_R7_2_1_PRIZ"
        Me.F1_VBK_R7_2_1_PRIZ.ReadOnly = True
        Me.F1_VBK_R7_2_1_PRIZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F1_VBK_R7_2_1_PRIZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.F1_VBK_R7_2_1_PRIZ.Visible = False
        Me.F1_VBK_R7_2_1_PRIZ.Width = 115
        '
        'F1_7_2_KOD_DAYS
        '
        Me.F1_7_2_KOD_DAYS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F1_7_2_KOD_DAYS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F1_7_2_KOD_DAYS.DataPropertyName = "F1_7_2_KOD_DAYS"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F1_7_2_KOD_DAYS.DefaultCellStyle = DataGridViewCellStyle41
        Me.F1_7_2_KOD_DAYS.HeaderText = "Код периодичности платежей"
        Me.F1_7_2_KOD_DAYS.Name = "F1_7_2_KOD_DAYS"
        Me.F1_7_2_KOD_DAYS.ReadOnly = True
        Me.F1_7_2_KOD_DAYS.Visible = False
        Me.F1_7_2_KOD_DAYS.Width = 99
        '
        'F2_R61_G1___F2_R8_1_G1
        '
        Me.F2_R61_G1___F2_R8_1_G1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G1___F2_R8_1_G1.DataPropertyName = "F2_R61_G1___F2_R8_1_G1"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G1___F2_R8_1_G1.DefaultCellStyle = DataGridViewCellStyle42
        Me.F2_R61_G1___F2_R8_1_G1.HeaderText = "Фиксированный размер процентной ставки"
        Me.F2_R61_G1___F2_R8_1_G1.Name = "F2_R61_G1___F2_R8_1_G1"
        Me.F2_R61_G1___F2_R8_1_G1.ReadOnly = True
        Me.F2_R61_G1___F2_R8_1_G1.Visible = False
        Me.F2_R61_G1___F2_R8_1_G1.Width = 135
        '
        'F2_R61_G2___F2_R8_1_G2
        '
        Me.F2_R61_G2___F2_R8_1_G2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R61_G2___F2_R8_1_G2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G2___F2_R8_1_G2.DataPropertyName = "F2_R61_G2___F2_R8_1_G2"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R61_G2___F2_R8_1_G2.DefaultCellStyle = DataGridViewCellStyle43
        Me.F2_R61_G2___F2_R8_1_G2.HeaderText = "Код ставки ЛИБОР"
        Me.F2_R61_G2___F2_R8_1_G2.Name = "F2_R61_G2___F2_R8_1_G2"
        Me.F2_R61_G2___F2_R8_1_G2.ReadOnly = True
        Me.F2_R61_G2___F2_R8_1_G2.Visible = False
        Me.F2_R61_G2___F2_R8_1_G2.Width = 97
        '
        'F2_R61_G3___F2_R8_1_G3
        '
        Me.F2_R61_G3___F2_R8_1_G3.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G3___F2_R8_1_G3.DataPropertyName = "F2_R61_G3___F2_R8_1_G3"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G3___F2_R8_1_G3.DefaultCellStyle = DataGridViewCellStyle44
        Me.F2_R61_G3___F2_R8_1_G3.HeaderText = "Другие методы определения процентной ставки"
        Me.F2_R61_G3___F2_R8_1_G3.Name = "F2_R61_G3___F2_R8_1_G3"
        Me.F2_R61_G3___F2_R8_1_G3.ReadOnly = True
        Me.F2_R61_G3___F2_R8_1_G3.Visible = False
        Me.F2_R61_G3___F2_R8_1_G3.Width = 188
        '
        'F2_R61_G4___F2_R8_1_G4
        '
        Me.F2_R61_G4___F2_R8_1_G4.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R61_G4___F2_R8_1_G4.DataPropertyName = "F2_R61_G4___F2_R8_1_G4"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.F2_R61_G4___F2_R8_1_G4.DefaultCellStyle = DataGridViewCellStyle45
        Me.F2_R61_G4___F2_R8_1_G4.HeaderText = "Размер процентной надбавки"
        Me.F2_R61_G4___F2_R8_1_G4.Name = "F2_R61_G4___F2_R8_1_G4"
        Me.F2_R61_G4___F2_R8_1_G4.ReadOnly = True
        Me.F2_R61_G4___F2_R8_1_G4.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F2_R61_G4___F2_R8_1_G4.Visible = False
        Me.F2_R61_G4___F2_R8_1_G4.Width = 98
        '
        'F2_R62_G1___F2_R8_3_G1
        '
        Me.F2_R62_G1___F2_R8_3_G1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R62_G1___F2_R8_3_G1.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R62_G1___F2_R8_3_G1.DataPropertyName = "F2_R62_G1___F2_R8_3_G1"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.F2_R62_G1___F2_R8_3_G1.DefaultCellStyle = DataGridViewCellStyle46
        Me.F2_R62_G1___F2_R8_3_G1.HeaderText = "Код валюты задолженности по основному долгу"
        Me.F2_R62_G1___F2_R8_3_G1.Name = "F2_R62_G1___F2_R8_3_G1"
        Me.F2_R62_G1___F2_R8_3_G1.ReadOnly = True
        Me.F2_R62_G1___F2_R8_3_G1.Visible = False
        Me.F2_R62_G1___F2_R8_3_G1.Width = 132
        '
        'F2_R62_G2___F2_R8_3_G2
        '
        Me.F2_R62_G2___F2_R8_3_G2.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R62_G2___F2_R8_3_G2.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R62_G2___F2_R8_3_G2.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.F2_R62_G2___F2_R8_3_G2.DataPropertyName = "F2_R62_G2___F2_R8_3_G2"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N2"
        Me.F2_R62_G2___F2_R8_3_G2.DefaultCellStyle = DataGridViewCellStyle47
        Me.F2_R62_G2___F2_R8_3_G2.HeaderText = "Сумма задолженности по основному долгу"
        Me.F2_R62_G2___F2_R8_3_G2.Name = "F2_R62_G2___F2_R8_3_G2"
        Me.F2_R62_G2___F2_R8_3_G2.ReadOnly = True
        Me.F2_R62_G2___F2_R8_3_G2.Visible = False
        Me.F2_R62_G2___F2_R8_3_G2.Width = 132
        '
        'F2_R66_INVEST___F2_R9_3_INVEST
        '
        Me.F2_R66_INVEST___F2_R9_3_INVEST.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DataPropertyName = "F2_R66_INVEST___F2_R9_3_INVEST"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.NullValue = Nothing
        Me.F2_R66_INVEST___F2_R9_3_INVEST.DefaultCellStyle = DataGridViewCellStyle48
        Me.F2_R66_INVEST___F2_R9_3_INVEST.HeaderText = "Отметка о наличии отношений прямого инвестирования"
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Name = "F2_R66_INVEST___F2_R9_3_INVEST"
        Me.F2_R66_INVEST___F2_R9_3_INVEST.ReadOnly = True
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.F2_R66_INVEST___F2_R9_3_INVEST.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Visible = False
        Me.F2_R66_INVEST___F2_R9_3_INVEST.Width = 144
        '
        'F2_R67_SUM___F2_R9_4_SUM
        '
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.F2_R67_SUM___F2_R9_4_SUM.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.F2_R67_SUM___F2_R9_4_SUM.DataPropertyName = "F2_R67_SUM___F2_R9_4_SUM"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle49.Format = "N2"
        Me.F2_R67_SUM___F2_R9_4_SUM.DefaultCellStyle = DataGridViewCellStyle49
        Me.F2_R67_SUM___F2_R9_4_SUM.HeaderText = "Сумма залогового или другого обеспечения"
        Me.F2_R67_SUM___F2_R9_4_SUM.Name = "F2_R67_SUM___F2_R9_4_SUM"
        Me.F2_R67_SUM___F2_R9_4_SUM.ReadOnly = True
        Me.F2_R67_SUM___F2_R9_4_SUM.Visible = False
        Me.F2_R67_SUM___F2_R9_4_SUM.Width = 132
        '
        'GridViewTextBoxColumn15
        '
        Me.GridViewTextBoxColumn15.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn15.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn15.DataPropertyName = "PRIM"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle50
        Me.GridViewTextBoxColumn15.HeaderText = "Особые отметки банка"
        Me.GridViewTextBoxColumn15.Name = "GridViewTextBoxColumn15"
        Me.GridViewTextBoxColumn15.ReadOnly = True
        Me.GridViewTextBoxColumn15.Width = 182
        '
        'PR_SALDO
        '
        Me.PR_SALDO.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_SALDO.DataPropertyName = "PR_SALDO"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.NullValue = Nothing
        Me.PR_SALDO.DefaultCellStyle = DataGridViewCellStyle51
        Me.PR_SALDO.HeaderText = "Учитывать в расчётах все ДТ из подраздела III.II ВБК"
        Me.PR_SALDO.Image = Global.ELSANOR.My.Resources.Resources.img_Check_16x16
        Me.PR_SALDO.Name = "PR_SALDO"
        Me.PR_SALDO.ReadOnly = True
        Me.PR_SALDO.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PR_SALDO.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PR_SALDO.Visible = False
        Me.PR_SALDO.Width = 134
        '
        'PS_D_LOAD
        '
        Me.PS_D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.PS_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy"
        Me.PS_D_LOAD.DefaultCellStyle = DataGridViewCellStyle52
        Me.PS_D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.PS_D_LOAD.Name = "PS_D_LOAD"
        Me.PS_D_LOAD.ReadOnly = True
        Me.PS_D_LOAD.Visible = False
        Me.PS_D_LOAD.Width = 73
        '
        'PS_D_AUTHORISE
        '
        Me.PS_D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PS_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.PS_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Format = "dd.MM.yyyy"
        Me.PS_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle2
        Me.PS_D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.PS_D_AUTHORISE.Name = "PS_D_AUTHORISE"
        Me.PS_D_AUTHORISE.ReadOnly = True
        Me.PS_D_AUTHORISE.Visible = False
        Me.PS_D_AUTHORISE.Width = 95
        '
        'GridViewTextBoxColumn18
        '
        Me.GridViewTextBoxColumn18.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn18.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn18.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn18.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridViewTextBoxColumn18.HeaderText = "Уникальный идентификатор документа"
        Me.GridViewTextBoxColumn18.Name = "GridViewTextBoxColumn18"
        Me.GridViewTextBoxColumn18.ReadOnly = True
        Me.GridViewTextBoxColumn18.Visible = False
        Me.GridViewTextBoxColumn18.Width = 177
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle4
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        '
        'PRIZ_NOT_USE
        '
        Me.PRIZ_NOT_USE.AllowUserToSee = False
        Me.PRIZ_NOT_USE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_NOT_USE.DataPropertyName = "PRIZ_NOT_USE"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_NOT_USE.DefaultCellStyle = DataGridViewCellStyle5
        Me.PRIZ_NOT_USE.HeaderText = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.Name = "PRIZ_NOT_USE"
        Me.PRIZ_NOT_USE.ReadOnly = True
        Me.PRIZ_NOT_USE.Visible = False
        '
        'linkRangeD_CLOSE
        '
        Me.linkRangeD_CLOSE.AutoSize = True
        Me.linkRangeD_CLOSE.Location = New System.Drawing.Point(420, 180)
        Me.linkRangeD_CLOSE.Name = "linkRangeD_CLOSE"
        Me.linkRangeD_CLOSE.Size = New System.Drawing.Size(98, 13)
        Me.linkRangeD_CLOSE.TabIndex = 53
        Me.linkRangeD_CLOSE.TabStop = True
        Me.linkRangeD_CLOSE.Text = "указать диапазон"
        '
        'lbSeparatorD_CLOSE
        '
        Me.lbSeparatorD_CLOSE.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorD_CLOSE.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorD_CLOSE.Location = New System.Drawing.Point(420, 176)
        Me.lbSeparatorD_CLOSE.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorD_CLOSE.Name = "lbSeparatorD_CLOSE"
        Me.lbSeparatorD_CLOSE.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorD_CLOSE.TabIndex = 52
        Me.lbSeparatorD_CLOSE.Text = "—"
        Me.lbSeparatorD_CLOSE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorD_CLOSE.Visible = False
        '
        'btnSelD_CLOSE_END
        '
        Me.btnSelD_CLOSE_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelD_CLOSE_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_CLOSE_END.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_CLOSE_END.Location = New System.Drawing.Point(560, 175)
        Me.btnSelD_CLOSE_END.Name = "btnSelD_CLOSE_END"
        Me.btnSelD_CLOSE_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_CLOSE_END.TabIndex = 51
        Me.btnSelD_CLOSE_END.TabStop = False
        Me.btnSelD_CLOSE_END.Visible = False
        '
        'tbD_CLOSE_END
        '
        Me.tbD_CLOSE_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_CLOSE_END.ForeColor = System.Drawing.Color.Black
        Me.tbD_CLOSE_END.Location = New System.Drawing.Point(454, 176)
        Me.tbD_CLOSE_END.MaxLength = 10
        Me.tbD_CLOSE_END.Name = "tbD_CLOSE_END"
        Me.tbD_CLOSE_END.Size = New System.Drawing.Size(100, 20)
        Me.tbD_CLOSE_END.TabIndex = 16
        Me.tbD_CLOSE_END.Visible = False
        '
        'btnSelD_CLOSE
        '
        Me.btnSelD_CLOSE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelD_CLOSE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_CLOSE.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_CLOSE.Location = New System.Drawing.Point(392, 175)
        Me.btnSelD_CLOSE.Name = "btnSelD_CLOSE"
        Me.btnSelD_CLOSE.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_CLOSE.TabIndex = 50
        Me.btnSelD_CLOSE.TabStop = False
        '
        'linkRangePS_D_END
        '
        Me.linkRangePS_D_END.AutoSize = True
        Me.linkRangePS_D_END.Location = New System.Drawing.Point(420, 156)
        Me.linkRangePS_D_END.Name = "linkRangePS_D_END"
        Me.linkRangePS_D_END.Size = New System.Drawing.Size(98, 13)
        Me.linkRangePS_D_END.TabIndex = 48
        Me.linkRangePS_D_END.TabStop = True
        Me.linkRangePS_D_END.Text = "указать диапазон"
        '
        'lbSeparatorPS_D_END
        '
        Me.lbSeparatorPS_D_END.BackColor = System.Drawing.Color.Silver
    End Sub

End Class
