Partial Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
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
        Me.OPL_RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle46
        Me.OPL_RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.OPL_RESIDENT_ID.IsPrimaryKey = True
        Me.OPL_RESIDENT_ID.Name = "OPL_RESIDENT_ID"
        Me.OPL_RESIDENT_ID.ReadOnly = True
        Me.OPL_RESIDENT_ID.Visible = False
        Me.OPL_ID.AllowUserToSee = False
        Me.OPL_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_ID.DataPropertyName = "OPL_ID"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_ID.DefaultCellStyle = DataGridViewCellStyle47
        Me.OPL_ID.HeaderText = "OPL_ID"
        Me.OPL_ID.IsPrimaryKey = True
        Me.OPL_ID.Name = "OPL_ID"
        Me.OPL_ID.ReadOnly = True
        Me.OPL_ID.Visible = False
        Me.OPL_PR_CLOSE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_PR_CLOSE.ColumnHeaderVisible = False
        Me.OPL_PR_CLOSE.DataPropertyName = "PR_CLOSE"
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.NullValue = Nothing
        Me.OPL_PR_CLOSE.DefaultCellStyle = DataGridViewCellStyle48
        Me.OPL_PR_CLOSE.HeaderText = "Закрыт для редактирования"
        Me.OPL_PR_CLOSE.Image = My.Resources.Resources.img_Lock_16x16
        Me.OPL_PR_CLOSE.Name = "OPL_PR_CLOSE"
        Me.OPL_PR_CLOSE.ReadOnly = True
        Me.OPL_PR_CLOSE.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OPL_PR_CLOSE.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.OPL_PR_CLOSE.Width = 30
        Me.OPL_PR_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_PR_LOAD.ColumnHeaderVisible = False
        Me.OPL_PR_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle49.NullValue = Nothing
        Me.OPL_PR_LOAD.DefaultCellStyle = DataGridViewCellStyle49
        Me.OPL_PR_LOAD.HeaderText = "Загружен из АБС"
        Me.OPL_PR_LOAD.Image = My.Resources.Resources.img_Load_16x16
        Me.OPL_PR_LOAD.Name = "OPL_PR_LOAD"
        Me.OPL_PR_LOAD.ReadOnly = True
        Me.OPL_PR_LOAD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OPL_PR_LOAD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.OPL_PR_LOAD.Width = 30
        Me.OPL_NAMER_FOR_LIST.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_NAMER_FOR_LIST.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_NAMER_FOR_LIST.DataPropertyName = "NAMER_FOR_LIST"
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_NAMER_FOR_LIST.DefaultCellStyle = DataGridViewCellStyle50
        Me.OPL_NAMER_FOR_LIST.HeaderText = "Наименование Клиента Банка"
        Me.OPL_NAMER_FOR_LIST.Name = "OPL_NAMER_FOR_LIST"
        Me.OPL_NAMER_FOR_LIST.ReadOnly = True
        Me.OPL_NAMER_FOR_LIST.Width = 240
        Me.OPL_NPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_NPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_NPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_NPP.DataPropertyName = "NPP"
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_NPP.DefaultCellStyle = DataGridViewCellStyle51
        Me.OPL_NPP.HeaderText = "№ п/п"
        Me.OPL_NPP.Name = "OPL_NPP"
        Me.OPL_NPP.ReadOnly = True
        Me.OPL_NPP.Width = 49
        Me.D_REFER.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_REFER.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.D_REFER.DataPropertyName = "D_REFER"
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.Format = "dd.MM.yyyy"
        Me.D_REFER.DefaultCellStyle = DataGridViewCellStyle52
        Me.D_REFER.HeaderText = "Дата платежа"
        Me.D_REFER.Name = "D_REFER"
        Me.D_REFER.ReadOnly = True
        Me.D_REFER.Width = 72
        Me.GridViewTextBoxColumn28.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn28.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn28.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn28.DataPropertyName = "DIRECTION"
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn28.DefaultCellStyle = DataGridViewCellStyle53
        Me.GridViewTextBoxColumn28.HeaderText = "Направление платежа"
        Me.GridViewTextBoxColumn28.Name = "GridViewTextBoxColumn28"
        Me.GridViewTextBoxColumn28.ReadOnly = True
        Me.GridViewTextBoxColumn28.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn28.Width = 84
        Me.KODOP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODOP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODOP.DataPropertyName = "KODOP"
        DataGridViewCellStyle54.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODOP.DefaultCellStyle = DataGridViewCellStyle54
        Me.KODOP.HeaderText = "Код вида операции"
        Me.KODOP.Name = "KODOP"
        Me.KODOP.ReadOnly = True
        Me.KODOP.Width = 66
        Me.GridViewTextBoxColumn29.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn29.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn29.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn29.DataPropertyName = "TYPE"
        DataGridViewCellStyle55.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn29.DefaultCellStyle = DataGridViewCellStyle55
        Me.GridViewTextBoxColumn29.HeaderText = "Детализация кодов 35010 и 35020"
        Me.GridViewTextBoxColumn29.Name = "GridViewTextBoxColumn29"
        Me.GridViewTextBoxColumn29.ReadOnly = True
        Me.GridViewTextBoxColumn29.Visible = False
        Me.TYPE_99010.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TYPE_99010.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TYPE_99010.DataPropertyName = "TYPE_99010"
        DataGridViewCellStyle56.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.TYPE_99010.DefaultCellStyle = DataGridViewCellStyle56
        Me.TYPE_99010.HeaderText = "Детализация кода 99010"
        Me.TYPE_99010.Name = "TYPE_99010"
        Me.TYPE_99010.ReadOnly = True
        Me.TYPE_99010.Visible = False
        Me.OPL_N_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle57.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_N_PS.DefaultCellStyle = DataGridViewCellStyle57
        Me.OPL_N_PS.HeaderText = "Номер УК ( ПС )"
        Me.OPL_N_PS.Name = "OPL_N_PS"
        Me.OPL_N_PS.ReadOnly = True
        Me.OPL_N_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPL_N_PS.Width = 143
        Me.OPL_N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle58.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.OPL_N_KONTR.DefaultCellStyle = DataGridViewCellStyle58
        Me.OPL_N_KONTR.HeaderText = "Номер контракта (договора)"
        Me.OPL_N_KONTR.Name = "OPL_N_KONTR"
        Me.OPL_N_KONTR.ReadOnly = True
        Me.OPL_N_KONTR.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OPL_N_KONTR.Width = 130
        Me.GridViewTextBoxColumn32.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn32.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn32.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn32.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.GridViewTextBoxColumn32.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle59.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle59.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn32.DefaultCellStyle = DataGridViewCellStyle59
        Me.GridViewTextBoxColumn32.HeaderText = "Дата контракта (договора)"
        Me.GridViewTextBoxColumn32.Name = "GridViewTextBoxColumn32"
        Me.GridViewTextBoxColumn32.ReadOnly = True
        Me.GridViewTextBoxColumn32.Visible = False
        Me.GridViewTextBoxColumn32.Width = 83
        Me.N_SCHET.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.N_SCHET.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_SCHET.DataPropertyName = "N_SCHET"
        DataGridViewCellStyle60.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_SCHET.DefaultCellStyle = DataGridViewCellStyle60
        Me.N_SCHET.HeaderText = "Номер счёта"
        Me.N_SCHET.Name = "N_SCHET"
        Me.N_SCHET.ReadOnly = True
        Me.N_SCHET.Visible = False
        Me.N_SCHET.Width = 144
        Me.N_REFER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_REFER.DataPropertyName = "N_REFER"
        DataGridViewCellStyle61.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_REFER.DefaultCellStyle = DataGridViewCellStyle61
        Me.N_REFER.HeaderText = "Номер референса"
        Me.N_REFER.Name = "N_REFER"
        Me.N_REFER.ReadOnly = True
        Me.N_REFER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.N_REFER.Visible = False
        Me.N_REFER.Width = 120
        Me.N_PLAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_PLAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PLAT.DataPropertyName = "N_PLAT"
        DataGridViewCellStyle62.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_PLAT.DefaultCellStyle = DataGridViewCellStyle62
        Me.N_PLAT.HeaderText = "Номер платёжного поручения"
        Me.N_PLAT.Name = "N_PLAT"
        Me.N_PLAT.ReadOnly = True
        Me.N_PLAT.Visible = False
        Me.N_PLAT.Width = 120
        Me.D_PLAT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_PLAT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PLAT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PLAT.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.D_PLAT.DataPropertyName = "D_PLAT"
        DataGridViewCellStyle63.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle63.Format = "dd.MM.yyyy"
        Me.D_PLAT.DefaultCellStyle = DataGridViewCellStyle63
        Me.D_PLAT.HeaderText = "Дата платёжного поручения"
        Me.D_PLAT.Name = "D_PLAT"
        Me.D_PLAT.ReadOnly = True
        Me.D_PLAT.Visible = False
        Me.D_PLAT.Width = 83
        Me.GridViewTextBoxColumn33.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn33.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn33.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn33.DataPropertyName = "VALP"
        DataGridViewCellStyle64.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn33.DefaultCellStyle = DataGridViewCellStyle64
        Me.GridViewTextBoxColumn33.HeaderText = "Код валюты платежа"
        Me.GridViewTextBoxColumn33.Name = "GridViewTextBoxColumn33"
        Me.GridViewTextBoxColumn33.ReadOnly = True
        Me.GridViewTextBoxColumn33.Width = 68
        Me.GridViewTextBoxColumn34.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn34.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn34.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericFormat2Delimetr
        Me.GridViewTextBoxColumn34.DataPropertyName = "SUMP"
        DataGridViewCellStyle65.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle65.Format = "N2"
        Me.GridViewTextBoxColumn34.DefaultCellStyle = DataGridViewCellStyle65
        Me.GridViewTextBoxColumn34.HeaderText = "Сумма платежа"
        Me.GridViewTextBoxColumn34.Name = "GridViewTextBoxColumn34"
        Me.GridViewTextBoxColumn34.ReadOnly = True
        Me.GridViewTextBoxColumn35.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn35.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn35.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn35.DataPropertyName = "VALK"
        DataGridViewCellStyle66.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn35.DefaultCellStyle = DataGridViewCellStyle66
        Me.GridViewTextBoxColumn35.HeaderText = "Код валюты контракта (договора)"
        Me.GridViewTextBoxColumn35.Name = "GridViewTextBoxColumn35"
        Me.GridViewTextBoxColumn35.ReadOnly = True
        Me.GridViewTextBoxColumn35.Width = 77
        Me.GridViewTextBoxColumn36.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.GridViewTextBoxColumn36.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn36.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.NumericFormat2Delimetr
        Me.GridViewTextBoxColumn36.DataPropertyName = "SUMK"
        DataGridViewCellStyle67.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle67.Format = "N2"
        Me.GridViewTextBoxColumn36.DefaultCellStyle = DataGridViewCellStyle67
        Me.GridViewTextBoxColumn36.HeaderText = "Сумма в валюте контракта (догов" & _
            "ора)"
        Me.GridViewTextBoxColumn36.Name = "GridViewTextBoxColumn36"
        Me.GridViewTextBoxColumn36.ReadOnly = True
        Me.GridViewTextBoxColumn37.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn37.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn37.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn37.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.GridViewTextBoxColumn37.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle68.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle68.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn37.DefaultCellStyle = DataGridViewCellStyle68
        Me.GridViewTextBoxColumn37.HeaderText = "Ожидаемый срок"
        Me.GridViewTextBoxColumn37.Name = "GridViewTextBoxColumn37"
        Me.GridViewTextBoxColumn37.ReadOnly = True
        Me.GridViewTextBoxColumn37.Width = 82
        Me.D_AVANS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.D_AVANS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_AVANS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_AVANS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.D_AVANS.DataPropertyName = "D_AVANS"
        DataGridViewCellStyle69.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle69.Format = "dd.MM.yyyy"
        Me.D_AVANS.DefaultCellStyle = DataGridViewCellStyle69
        Me.D_AVANS.HeaderText = "Срок возврата аванса"
        Me.D_AVANS.Name = "D_AVANS"
        Me.D_AVANS.ReadOnly = True
        Me.D_AVANS.Visible = False
        Me.D_AVANS.Width = 79
        Me.GridViewTextBoxColumn38.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn38.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn38.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn38.DataPropertyName = "KODS"
        DataGridViewCellStyle70.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn38.DefaultCellStyle = DataGridViewCellStyle70
        Me.GridViewTextBoxColumn38.HeaderText = "Код страны банка получателя (отп" & _
            "равителя) платежа"
        Me.GridViewTextBoxColumn38.Name = "GridViewTextBoxColumn38"
        Me.GridViewTextBoxColumn38.ReadOnly = True
        Me.GridViewTextBoxColumn38.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn38.Width = 128
        Me.GridViewTextBoxColumn39.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn39.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn39.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn39.DataPropertyName = "KOR"
        DataGridViewCellStyle71.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn39.DefaultCellStyle = DataGridViewCellStyle71
        Me.GridViewTextBoxColumn39.HeaderText = "Признак корректировки записи"
        Me.GridViewTextBoxColumn39.Name = "GridViewTextBoxColumn39"
        Me.GridViewTextBoxColumn39.ReadOnly = True
        Me.GridViewTextBoxColumn40.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn40.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn40.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn40.DataPropertyName = "N_KOR"
        DataGridViewCellStyle72.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn40.DefaultCellStyle = DataGridViewCellStyle72
        Me.GridViewTextBoxColumn40.HeaderText = "Порядковый номер корректировки"
        Me.GridViewTextBoxColumn40.Name = "GridViewTextBoxColumn40"
        Me.GridViewTextBoxColumn40.ReadOnly = True
        Me.GridViewTextBoxColumn40.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn40.Width = 97
        Me.KODS_IN_BANK.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KODS_IN_BANK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KODS_IN_BANK.DataPropertyName = "KODS_IN_BANK"
        DataGridViewCellStyle73.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KODS_IN_BANK.DefaultCellStyle = DataGridViewCellStyle73
        Me.KODS_IN_BANK.HeaderText = "Код страны банка - нерезидента"
        Me.KODS_IN_BANK.Name = "KODS_IN_BANK"
        Me.KODS_IN_BANK.ReadOnly = True
        Me.KODS_IN_BANK.Width = 80
        Me.PR_PRED_DOC.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PR_PRED_DOC.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PR_PRED_DOC.DataPropertyName = "PR_PRED_DOC"
        DataGridViewCellStyle74.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PR_PRED_DOC.DefaultCellStyle = DataGridViewCellStyle74
        Me.PR_PRED_DOC.HeaderText = "Признак представления документов"
        Me.PR_PRED_DOC.Name = "PR_PRED_DOC"
        Me.PR_PRED_DOC.ReadOnly = True
        Me.PR_PRED_DOC.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn41.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn41.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn41.DataPropertyName = "PRIM"
        DataGridViewCellStyle75.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn41.DefaultCellStyle = DataGridViewCellStyle75
        Me.GridViewTextBoxColumn41.HeaderText = "Примечание"
        Me.GridViewTextBoxColumn41.Name = "GridViewTextBoxColumn41"
        Me.GridViewTextBoxColumn41.ReadOnly = True
        Me.GridViewTextBoxColumn41.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridViewTextBoxColumn41.Width = 200
        Me.KOD_VAL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle76
        Me.KOD_VAL.HeaderText = "Код валюты корреспондентсткого сч" & _
            "ета"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Width = 130
        Me.PRIZ_OUT.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_OUT.DataPropertyName = "PRIZ_OUT"
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.NullValue = Nothing
        Me.PRIZ_OUT.DefaultCellStyle = DataGridViewCellStyle77
        Me.PRIZ_OUT.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.PRIZ_OUT.HeaderText = "Проведение расчётов через иностр" & _
            "анные банки"
        Me.PRIZ_OUT.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_OUT.MinimumWidth = 25
        Me.PRIZ_OUT.Name = "PRIZ_OUT"
        Me.PRIZ_OUT.ReadOnly = True
        Me.PRIZ_OUT.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_OUT.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_OUT.Visible = False
        Me.PRIZ_OUT.Width = 113
        Me.PRIZ_BCARD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.PRIZ_BCARD.DataPropertyName = "PRIZ_BCARD"
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.NullValue = Nothing
        Me.PRIZ_BCARD.DefaultCellStyle = DataGridViewCellStyle78
        Me.PRIZ_BCARD.HeaderAlignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.PRIZ_BCARD.HeaderText = "Использование банковской карты пр" & _
            "и списании"
        Me.PRIZ_BCARD.Image = My.Resources.Resources.img_Check_16x16
        Me.PRIZ_BCARD.MinimumWidth = 25
        Me.PRIZ_BCARD.Name = "PRIZ_BCARD"
        Me.PRIZ_BCARD.ReadOnly = True
        Me.PRIZ_BCARD.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PRIZ_BCARD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PRIZ_BCARD.Visible = False
        Me.FIO_OPER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FIO_OPER.DataPropertyName = "FIO_OPER"
        DataGridViewCellStyle79.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.FIO_OPER.DefaultCellStyle = DataGridViewCellStyle79
        Me.FIO_OPER.HeaderText = "ФИО лица, ответственного за провед" & _
            "ение операции"
        Me.FIO_OPER.Name = "FIO_OPER"
        Me.FIO_OPER.ReadOnly = True
        Me.FIO_OPER.Width = 155
        Me.GridViewTextBoxColumn42.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.GridViewTextBoxColumn42.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn42.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn42.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.GridViewTextBoxColumn42.DataPropertyName = "D_ACCEPT"
        DataGridViewCellStyle80.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle80.Format = "dd.MM.yyyy"
        Me.GridViewTextBoxColumn42.DefaultCellStyle = DataGridViewCellStyle80
        Me.GridViewTextBoxColumn42.HeaderText = "Дата принятия СВО"
        Me.GridViewTextBoxColumn42.Name = "GridViewTextBoxColumn42"
        Me.GridViewTextBoxColumn42.ReadOnly = True
        Me.GridViewTextBoxColumn42.Width = 77
        Me.OPL_D_LOAD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_D_LOAD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_D_LOAD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_D_LOAD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.OPL_D_LOAD.DataPropertyName = "D_LOAD"
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle81.Format = "dd.MM.yyyy"
        Me.OPL_D_LOAD.DefaultCellStyle = DataGridViewCellStyle81
        Me.OPL_D_LOAD.HeaderText = "Дата загрузки из АБС"
        Me.OPL_D_LOAD.Name = "OPL_D_LOAD"
        Me.OPL_D_LOAD.ReadOnly = True
        Me.OPL_D_LOAD.Visible = False
        Me.OPL_D_LOAD.Width = 73
        Me.OPL_D_AUTHORISE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OPL_D_AUTHORISE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.OPL_D_AUTHORISE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.OPL_D_AUTHORISE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateFormat2
        Me.OPL_D_AUTHORISE.DataPropertyName = "D_AUTHORISE"
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.Format = "dd.MM.yyyy"
        Me.OPL_D_AUTHORISE.DefaultCellStyle = DataGridViewCellStyle82
        Me.OPL_D_AUTHORISE.HeaderText = "Дата авторизации"
        Me.OPL_D_AUTHORISE.Name = "OPL_D_AUTHORISE"
        Me.OPL_D_AUTHORISE.ReadOnly = True
        Me.OPL_D_AUTHORISE.Visible = False
        Me.OPL_D_AUTHORISE.Width = 95
        Me.GridViewTextBoxColumn45.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn45.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn45.DataPropertyName = "U_ISB_ID"
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.GridViewTextBoxColumn45.DefaultCellStyle = DataGridViewCellStyle83
        Me.GridViewTextBoxColumn45.HeaderText = "Уникальный идентификатор документа"
        Me.GridViewTextBoxColumn45.Name = "GridViewTextBoxColumn45"
        Me.GridViewTextBoxColumn45.ReadOnly = True
        Me.GridViewTextBoxColumn45.Visible = False
        Me.GridViewTextBoxColumn45.Width = 177
        Me.GridViewTextBoxColumn46.AllowUserToSee = False
        Me.GridViewTextBoxColumn46.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn46.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.GridViewTextBoxColumn46.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle84.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GridViewTextBoxColumn46.DefaultCellStyle = DataGridViewCellStyle84
        Me.GridViewTextBoxColumn46.HeaderText = "PRIZ_138"
        Me.GridViewTextBoxColumn46.Name = "GridViewTextBoxColumn46"
        Me.GridViewTextBoxColumn46.ReadOnly = True
        Me.GridViewTextBoxColumn46.Visible = False
        '
        'linkRangeOPL_D_LOAD
        '
        Me.linkRangeOPL_D_LOAD.AutoSize = True
        Me.linkRangeOPL_D_LOAD.Location = New System.Drawing.Point(338, 35)
        Me.linkRangeOPL_D_LOAD.Name = "linkRangeOPL_D_LOAD"
        Me.linkRangeOPL_D_LOAD.Size = New System.Drawing.Size(98, 13)
        Me.linkRangeOPL_D_LOAD.TabIndex = 75
        Me.linkRangeOPL_D_LOAD.TabStop = True
        Me.linkRangeOPL_D_LOAD.Text = "указать диапазон"
        '
        'lbSeparatorOPL_D_LOAD
        '
        Me.lbSeparatorOPL_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorOPL_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorOPL_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorOPL_D_LOAD.Location = New System.Drawing.Point(338, 31)
        Me.lbSeparatorOPL_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorOPL_D_LOAD.Name = "lbSeparatorOPL_D_LOAD"
        Me.lbSeparatorOPL_D_LOAD.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorOPL_D_LOAD.TabIndex = 74
        Me.lbSeparatorOPL_D_LOAD.Text = "—"
        Me.lbSeparatorOPL_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorOPL_D_LOAD.Visible = False
        '
        'btnSelOPL_D_LOAD_END
        '
        Me.btnSelOPL_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelOPL_D_LOAD_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelOPL_D_LOAD_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelOPL_D_LOAD_END.Location = New System.Drawing.Point(478, 30)
        Me.btnSelOPL_D_LOAD_END.Name = "btnSelOPL_D_LOAD_END"
        Me.btnSelOPL_D_LOAD_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelOPL_D_LOAD_END.TabIndex = 72
        Me.btnSelOPL_D_LOAD_END.TabStop = False
        Me.btnSelOPL_D_LOAD_END.Visible = False
        '
        'tbOPL_D_LOAD_END
        '
        Me.tbOPL_D_LOAD_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOPL_D_LOAD_END.ForeColor = System.Drawing.Color.Black
        Me.tbOPL_D_LOAD_END.Location = New System.Drawing.Point(372, 31)
        Me.tbOPL_D_LOAD_END.MaxLength = 10
        Me.tbOPL_D_LOAD_END.Name = "tbOPL_D_LOAD_END"
        Me.tbOPL_D_LOAD_END.Size = New System.Drawing.Size(100, 20)
        Me.tbOPL_D_LOAD_END.TabIndex = 3
        Me.tbOPL_D_LOAD_END.Visible = False
        '
        'btnSelOPL_D_LOAD
        '
        Me.btnSelOPL_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelOPL_D_LOAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelOPL_D_LOAD.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelOPL_D_LOAD.Location = New System.Drawing.Point(309, 30)
        Me.btnSelOPL_D_LOAD.Name = "btnSelOPL_D_LOAD"
        Me.btnSelOPL_D_LOAD.Size = New System.Drawing.Size(23, 22)
        Me.btnSelOPL_D_LOAD.TabIndex = 70
        Me.btnSelOPL_D_LOAD.TabStop = False
        '
        'tbOPL_D_LOAD
        '
        Me.tbOPL_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOPL_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.tbOPL_D_LOAD.Location = New System.Drawing.Point(203, 31)
        Me.tbOPL_D_LOAD.MaxLength = 10
        Me.tbOPL_D_LOAD.Name = "tbOPL_D_LOAD"
        Me.tbOPL_D_LOAD.Size = New System.Drawing.Size(100, 20)
        Me.tbOPL_D_LOAD.TabIndex = 2
        '
        'lbOPL_D_LOAD
        '
        Me.lbOPL_D_LOAD.BackColor = System.Drawing.Color.Silver
        Me.lbOPL_D_LOAD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbOPL_D_LOAD.ForeColor = System.Drawing.Color.Black
        Me.lbOPL_D_LOAD.Location = New System.Drawing.Point(6, 31)
        Me.lbOPL_D_LOAD.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbOPL_D_LOAD.Name = "lbOPL_D_LOAD"
        Me.lbOPL_D_LOAD.Size = New System.Drawing.Size(191, 20)
        Me.lbOPL_D_LOAD.TabIndex = 73
        Me.lbOPL_D_LOAD.Text = "Дата загрузки из АБС"
        Me.lbOPL_D_LOAD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'linkRangeD_REFER
        '
        Me.linkRangeD_REFER.AutoSize = True
        Me.linkRangeD_REFER.Location = New System.Drawing.Point(338, 59)
        Me.linkRangeD_REFER.Name = "linkRangeD_REFER"
        Me.linkRangeD_REFER.Size = New System.Drawing.Size(98, 13)
        Me.linkRangeD_REFER.TabIndex = 66
        Me.linkRangeD_REFER.TabStop = True
        Me.linkRangeD_REFER.Text = "указать диапазон"
        '
        'lbSeparatorD_REFER
        '
        Me.lbSeparatorD_REFER.BackColor = System.Drawing.Color.Silver
        Me.lbSeparatorD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbSeparatorD_REFER.ForeColor = System.Drawing.Color.Black
        Me.lbSeparatorD_REFER.Location = New System.Drawing.Point(338, 55)
        Me.lbSeparatorD_REFER.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbSeparatorD_REFER.Name = "lbSeparatorD_REFER"
        Me.lbSeparatorD_REFER.Size = New System.Drawing.Size(28, 20)
        Me.lbSeparatorD_REFER.TabIndex = 65
        Me.lbSeparatorD_REFER.Text = "—"
        Me.lbSeparatorD_REFER.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbSeparatorD_REFER.Visible = False
        '
        'btnSelD_REFER_END
        '
        Me.btnSelD_REFER_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelD_REFER_END.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_REFER_END.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_REFER_END.Location = New System.Drawing.Point(478, 54)
        Me.btnSelD_REFER_END.Name = "btnSelD_REFER_END"
        Me.btnSelD_REFER_END.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_REFER_END.TabIndex = 64
        Me.btnSelD_REFER_END.TabStop = False
        Me.btnSelD_REFER_END.Visible = False
        '
        'tbD_REFER_END
        '
        Me.tbD_REFER_END.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbD_REFER_END.ForeColor = System.Drawing.Color.Black
        Me.tbD_REFER_END.Location = New System.Drawing.Point(372, 55)
        Me.tbD_REFER_END.MaxLength = 10
        Me.tbD_REFER_END.Name = "tbD_REFER_END"
        Me.tbD_REFER_END.Size = New System.Drawing.Size(100, 20)
        Me.tbD_REFER_END.TabIndex = 5
        Me.tbD_REFER_END.Visible = False
        '
        'btnSelD_REFER
        '
        Me.btnSelD_REFER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelD_REFER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelD_REFER.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnSelD_REFER.Location = New System.Drawing.Point(309, 54)
        Me.btnSelD_REFER.Name = "btnSelD_REFER"
        Me.btnSelD_REFER.Size = New System.Drawing.Size(23, 22)
        Me.btnSelD_REFER.TabIndex = 63
        Me.btnSelD_REFER.TabStop = False
        '
        'tbKODOP
        '
        Me.tbKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbKODOP.ForeColor = System.Drawing.Color.Black
        Me.tbKODOP.Location = New System.Drawing.Point(203, 79)
        Me.tbKODOP.MaxLength = 5
        Me.tbKODOP.Name = "tbKODOP"
        Me.tbKODOP.Size = New System.Drawing.Size(76, 20)
        Me.tbKODOP.TabIndex = 6
        '
        'lbKODOP
        '
        Me.lbKODOP.BackColor = System.Drawing.Color.Silver
        Me.lbKODOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbKODOP.ForeColor = System.Drawing.Color.Black
        Me.lbKODOP.Location = New System.Drawing.Point(6, 79)
        Me.lbKODOP.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbKODOP.Name = "lbKODOP"
        Me.lbKODOP.Size = New System.Drawing.Size(191, 20)
        Me.lbKODOP.TabIndex = 62
        Me.lbKODOP.Text = "Код вида операции"
        Me.lbKODOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbOPL_SUM
        '
        Me.tbOPL_SUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbOPL_SUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbOPL_SUM.ForeColor = System.Drawing.Color.Black
        Me.tbOPL_SUM.Location = New System.Drawing.Point(716, 103)
        Me.tbOPL_SUM.MaxLength = 20
        Me.tbOPL_SUM.Name = "tbOPL_SUM"
        Me.tbOPL_SUM.Size = New System.Drawing.Size(147, 20)
        Me.tbOPL_SUM.TabIndex = 8
        '
        'lbOPL_SUM
        '
        Me.lbOPL_SUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbOPL_SUM.BackColor = System.Drawing.Color.Silver
        Me.lbOPL_SUM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbOPL_SUM.ForeColor = System.Drawing.Color.Black
        Me.lbOPL_SUM.Location = New System.Drawing.Point(638, 103)
        Me.lbOPL_SUM.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lbOPL_SUM.Name = "lbOPL_SUM"
        Me.lbOPL_SUM.Size = New System.Drawing.Size(72, 20)
        Me.lbOPL_SUM.TabIndex = 61
        Me.lbOPL_SUM.Text = "Сумма"
        Me.lbOPL_SUM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOPL_NAMEV
        '
        Me.cmbOPL_NAMEV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbOPL_NAMEV.DisplayMember = "NAMEV"
        Me.cmbOPL_NAMEV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOPL_NAMEV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbOPL_NAMEV.FormattingEnabled = True
        Me.cmbOPL_NAMEV.Location = New System.Drawing.Point(285, 103)
        Me.cmbOPL_NAMEV.Name = "cmbOPL_NAMEV"
        Me.cmbOPL_NAMEV.Size = New System.Drawing.Size(347, 21)
        Me.cmbOPL_NAMEV.TabIndex = 55
        Me.cmbOPL_NAMEV.TabStop = False
        Me.cmbOPL_NAMEV.ValueMember = "KOD"
        '
        'cmbOPL_VAL
        '
        Me.cmbOPL_VAL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOPL_VAL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    End Sub
End Class
