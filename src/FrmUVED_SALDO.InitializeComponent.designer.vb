Partial Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUVED_SALDO))
        Me.btnMake = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.GbContent = New System.Windows.Forms.GroupBox
        Me.GridDoc = New BCCAS.Data.GridView
        Me.BANK_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn
        Me.NAMER_S = New BCCAS.Data.GridViewTextBoxColumn
        Me.TELEX = New BCCAS.Data.GridViewTextBoxColumn
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn
        Me.KPP = New BCCAS.Data.GridViewTextBoxColumn
        Me.POST_ADRESS = New BCCAS.Data.GridViewTextBoxColumn
        Me.SERVICE_OFFICE = New BCCAS.Data.GridViewTextBoxColumn
        Me.COUNT_PS = New BCCAS.Data.GridViewTextBoxColumn
        Me.COUNT_PS_EQ_NULL = New BCCAS.Data.GridViewTextBoxColumn
        Me.COUNT_PS_GT_NULL = New BCCAS.Data.GridViewTextBoxColumn
        Me.COUNT_PS_LT_NULL = New BCCAS.Data.GridViewTextBoxColumn
        Me.DATE_MAKE = New BCCAS.Data.GridViewTextBoxColumn
        Me.E_MAIL = New BCCAS.Data.GridViewTextBoxColumn
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnPreview = New System.Windows.Forms.Button
        Me.LbCount = New System.Windows.Forms.Label
        Me.LbNAMER = New System.Windows.Forms.Label
        Me.BtnFolderBrowser = New System.Windows.Forms.Button
        Me.GbTuner = New System.Windows.Forms.GroupBox
        Me.btnTunerHelp = New System.Windows.Forms.PictureBox
        Me.btnTunerFileName = New System.Windows.Forms.Button
        Me.btnRestoreTemplate = New System.Windows.Forms.Button
        Me.BtnFolderTemplateBrowser = New System.Windows.Forms.Button
        Me.TxtTemplatePath = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnTunerTemplate = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnMonth_DATE_MAKE = New System.Windows.Forms.Button
        Me.TxtFIO = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtDOLGNOST = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTELEFON = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtDATE_MAKE = New System.Windows.Forms.TextBox
        Me.TxtFilePath = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip_Comm = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnFindResident = New System.Windows.Forms.Button
        Me.btnTunerRekvResident = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GbUslOtbora = New System.Windows.Forms.GroupBox
        Me.txtD_CALC = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbtnNotNull = New System.Windows.Forms.RadioButton
        Me.rbtnAll = New System.Windows.Forms.RadioButton
        Me.rbtnMinus = New System.Windows.Forms.RadioButton
        Me.rbtnPlus = New System.Windows.Forms.RadioButton
        Me.rbtnNull = New System.Windows.Forms.RadioButton
        Me.Label3_1 = New System.Windows.Forms.Label
        Me.cmbKodContract = New System.Windows.Forms.ComboBox
        Me.btnSelect = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbResidents = New System.Windows.Forms.ComboBox
        Me.GBTypeDoing = New System.Windows.Forms.GroupBox
        Me.rbtnPDF = New System.Windows.Forms.RadioButton
        Me.rbtnDOC = New System.Windows.Forms.RadioButton
        Me.chkboxToLog = New System.Windows.Forms.CheckBox
        Me.chkboxToFile = New System.Windows.Forms.CheckBox
        Me.chkboxToPrint = New System.Windows.Forms.CheckBox
        Me.btnShowJournal = New System.Windows.Forms.Button
        Me.GbContent.SuspendLayout()
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GbTuner.SuspendLayout()
        CType(Me.btnTunerHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GbUslOtbora.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GBTypeDoing.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMake
        '
        Me.btnMake.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMake.Enabled = False
        Me.btnMake.Location = New System.Drawing.Point(384, 474)
        Me.btnMake.Name = "btnMake"
        Me.btnMake.Size = New System.Drawing.Size(320, 23)
        Me.btnMake.TabIndex = 33
        Me.btnMake.Text = "Сформировать письма"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(618, 519)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 23)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "Закрыть"
        '
        'GbContent
        '
        Me.GbContent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbContent.Controls.Add(Me.GridDoc)
        Me.GbContent.Controls.Add(Me.ProgressBar1)
        Me.GbContent.Controls.Add(Me.btnPreview)
        Me.GbContent.Controls.Add(Me.LbCount)
        Me.GbContent.Controls.Add(Me.LbNAMER)
        Me.GbContent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbContent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbContent.Location = New System.Drawing.Point(8, 296)
        Me.GbContent.Name = "GbContent"
        Me.GbContent.Size = New System.Drawing.Size(706, 168)
        Me.GbContent.TabIndex = 24
        Me.GbContent.TabStop = False
        Me.GbContent.Text = "Список Клиентов Банка для формирования писем"
        '
        'GridDoc
        '
        Me.GridDoc.AllowUserToAddRows = False
        Me.GridDoc.AllowUserToChooseRows = True
        Me.GridDoc.AllowUserToDeleteRows = False
        Me.GridDoc.AllowUserToOrderColumns = True
        Me.GridDoc.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.GridDoc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridDoc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridDoc.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.GridDoc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GridDoc.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridDoc.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GridDoc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridDoc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BANK_ID, Me.RESIDENT_ID, Me.NAMER, Me.NAMER_S, Me.TELEX, Me.INN, Me.KPP, Me.POST_ADRESS, Me.SERVICE_OFFICE, Me.COUNT_PS, Me.COUNT_PS_EQ_NULL, Me.COUNT_PS_GT_NULL, Me.COUNT_PS_LT_NULL, Me.DATE_MAKE, Me.E_MAIL})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridDoc.DefaultCellStyle = DataGridViewCellStyle3
        Me.GridDoc.Legend = Nothing
        Me.GridDoc.Location = New System.Drawing.Point(8, 19)
        Me.GridDoc.Name = "GridDoc"
        Me.GridDoc.ReadOnly = True
        Me.GridDoc.RowHeadersVisible = False
        Me.GridDoc.RowHeadersWidth = 45
        Me.GridDoc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GridDoc.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.GridDoc.RowTemplate.Height = 19
        Me.GridDoc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridDoc.Size = New System.Drawing.Size(658, 119)
        Me.GridDoc.TabIndex = 35
        Me.GridDoc.TabStop = False
        '
        'BANK_ID
        '
        Me.BANK_ID.AllowUserToSee = False
        Me.BANK_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.BANK_ID.DataPropertyName = "BANK_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BANK_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.BANK_ID.HeaderText = "BANK_ID"
        Me.BANK_ID.IsPrimaryKey = True
        Me.BANK_ID.Name = "BANK_ID"
        Me.BANK_ID.ReadOnly = True
        Me.BANK_ID.Visible = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RESIDENT_ID.Visible = False
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle7
        Me.NAMER.HeaderText = "Наименование Клиента Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NAMER.Width = 150
        '
        'NAMER_S
        '
        Me.NAMER_S.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_S.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER_S.DataPropertyName = "NAMER_S"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER_S.DefaultCellStyle = DataGridViewCellStyle8
        Me.NAMER_S.HeaderText = "Краткое наименование Клиента Банка"
        Me.NAMER_S.Name = "NAMER_S"
        Me.NAMER_S.ReadOnly = True
        Me.NAMER_S.Width = 150
        '
        'TELEX
        '
        Me.TELEX.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TELEX.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TELEX.DataPropertyName = "TELEX"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.TELEX.DefaultCellStyle = DataGridViewCellStyle9
        Me.TELEX.HeaderText = "Базовый идентификатор"
        Me.TELEX.Name = "TELEX"
        Me.TELEX.ReadOnly = True
        '
        'INN
        '
        Me.INN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.INN.DefaultCellStyle = DataGridViewCellStyle10
        Me.INN.HeaderText = "ИНН Клиента Банка"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Width = 90
        '
        'KPP
        '
        Me.KPP.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.KPP.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KPP.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KPP.DataPropertyName = "KPP"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.KPP.DefaultCellStyle = DataGridViewCellStyle11
        Me.KPP.HeaderText = "КПП"
        Me.KPP.Name = "KPP"
        Me.KPP.ReadOnly = True
        Me.KPP.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.KPP.Width = 90
        '
        'POST_ADRESS
        '
        Me.POST_ADRESS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.POST_ADRESS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.POST_ADRESS.DataPropertyName = "POST_ADRESS"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.POST_ADRESS.DefaultCellStyle = DataGridViewCellStyle12
        Me.POST_ADRESS.HeaderText = "Почтовый адрес"
        Me.POST_ADRESS.Name = "POST_ADRESS"
        Me.POST_ADRESS.ReadOnly = True
        '
        'SERVICE_OFFICE
        '
        Me.SERVICE_OFFICE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SERVICE_OFFICE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SERVICE_OFFICE.DataPropertyName = "SERVICE_OFFICE"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.SERVICE_OFFICE.DefaultCellStyle = DataGridViewCellStyle13
        Me.SERVICE_OFFICE.HeaderText = "Обслуживающий офис Банка"
        Me.SERVICE_OFFICE.Name = "SERVICE_OFFICE"
        Me.SERVICE_OFFICE.ReadOnly = True
        Me.SERVICE_OFFICE.Width = 150
        '
        'COUNT_PS
        '
        Me.COUNT_PS.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.COUNT_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_PS.DataPropertyName = "COUNT_PS"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS.DefaultCellStyle = DataGridViewCellStyle14
        Me.COUNT_PS.HeaderText = "Количество УК в письме"
        Me.COUNT_PS.Name = "COUNT_PS"
        Me.COUNT_PS.ReadOnly = True
        Me.COUNT_PS.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'COUNT_PS_EQ_NULL
        '
        Me.COUNT_PS_EQ_NULL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS_EQ_NULL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_PS_EQ_NULL.DataPropertyName = "COUNT_PS_EQ_NULL"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS_EQ_NULL.DefaultCellStyle = DataGridViewCellStyle15
        Me.COUNT_PS_EQ_NULL.HeaderText = "Количество УК с нулевым сальдо"
        Me.COUNT_PS_EQ_NULL.Name = "COUNT_PS_EQ_NULL"
        Me.COUNT_PS_EQ_NULL.ReadOnly = True
        Me.COUNT_PS_EQ_NULL.Width = 150
        '
        'COUNT_PS_GT_NULL
        '
        Me.COUNT_PS_GT_NULL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS_GT_NULL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_PS_GT_NULL.DataPropertyName = "COUNT_PS_GT_NULL"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS_GT_NULL.DefaultCellStyle = DataGridViewCellStyle16
        Me.COUNT_PS_GT_NULL.HeaderText = "Количество УК с положительным сальдо"
        Me.COUNT_PS_GT_NULL.Name = "COUNT_PS_GT_NULL"
        Me.COUNT_PS_GT_NULL.ReadOnly = True
        Me.COUNT_PS_GT_NULL.Width = 150
        '
        'COUNT_PS_LT_NULL
        '
        Me.COUNT_PS_LT_NULL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS_LT_NULL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.COUNT_PS_LT_NULL.DataPropertyName = "COUNT_PS_LT_NULL"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.COUNT_PS_LT_NULL.DefaultCellStyle = DataGridViewCellStyle17
        Me.COUNT_PS_LT_NULL.HeaderText = "Количество УК с отрицательным сальдо"
        Me.COUNT_PS_LT_NULL.Name = "COUNT_PS_LT_NULL"
        Me.COUNT_PS_LT_NULL.ReadOnly = True
        Me.COUNT_PS_LT_NULL.Width = 150
        '
        'DATE_MAKE
        '
        Me.DATE_MAKE.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DATE_MAKE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DATE_MAKE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DATE_MAKE.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.DateTime_DateAndTime
        Me.DATE_MAKE.DataPropertyName = "DATE_MAKE"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy HH:mm"
        Me.DATE_MAKE.DefaultCellStyle = DataGridViewCellStyle18
        Me.DATE_MAKE.HeaderText = "Дата последнего письма с сальдо по УК Клиента Банка"
        Me.DATE_MAKE.Name = "DATE_MAKE"
        Me.DATE_MAKE.ReadOnly = True
        Me.DATE_MAKE.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DATE_MAKE.Width = 150
        '
        'E_MAIL
        '
        Me.E_MAIL.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.E_MAIL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.E_MAIL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.E_MAIL.DataPropertyName = "E_MAIL"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.E_MAIL.DefaultCellStyle = DataGridViewCellStyle19
        Me.E_MAIL.HeaderText = "E-mail"
        Me.E_MAIL.Name = "E_MAIL"
        Me.E_MAIL.ReadOnly = True
        Me.E_MAIL.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(80, 144)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(586, 16)
        Me.ProgressBar1.TabIndex = 30
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPreview.Image = Global.ELSANOR.My.Resources.Resources.img_FileDOC_16x16
        Me.btnPreview.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.Location = New System.Drawing.Point(672, 19)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(26, 23)
        Me.btnPreview.TabIndex = 27
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_Comm.SetToolTip(Me.btnPreview, "Предварительный просмотр письма для текущего Клиента Банка")
        '
        'LbCount
        '
        Me.LbCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbCount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.LbCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbCount.Location = New System.Drawing.Point(8, 144)
        Me.LbCount.Name = "LbCount"
        Me.LbCount.Size = New System.Drawing.Size(66, 16)
        Me.LbCount.TabIndex = 29
        Me.LbCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbNAMER
        '
        Me.LbNAMER.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LbNAMER.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LbNAMER.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.LbNAMER.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbNAMER.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LbNAMER.Location = New System.Drawing.Point(80, 144)
        Me.LbNAMER.Name = "LbNAMER"
        Me.LbNAMER.Size = New System.Drawing.Size(586, 16)
        Me.LbNAMER.TabIndex = 22
        Me.LbNAMER.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(576, 84)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 7
        Me.BtnFolderBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderBrowser, "Выбрать путь к Каталогу для писем")
        '
        'GbTuner
        '
        Me.GbTuner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbTuner.Controls.Add(Me.btnTunerHelp)
        Me.GbTuner.Controls.Add(Me.btnTunerFileName)
        Me.GbTuner.Controls.Add(Me.btnRestoreTemplate)
        Me.GbTuner.Controls.Add(Me.BtnFolderTemplateBrowser)
        Me.GbTuner.Controls.Add(Me.TxtTemplatePath)
        Me.GbTuner.Controls.Add(Me.Label3)
        Me.GbTuner.Controls.Add(Me.btnTunerTemplate)
        Me.GbTuner.Controls.Add(Me.GroupBox6)
        Me.GbTuner.Controls.Add(Me.BtnFolderBrowser)
        Me.GbTuner.Controls.Add(Me.TxtFilePath)
        Me.GbTuner.Controls.Add(Me.Label5)
        Me.GbTuner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbTuner.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbTuner.Location = New System.Drawing.Point(8, 0)
        Me.GbTuner.Name = "GbTuner"
        Me.GbTuner.Size = New System.Drawing.Size(706, 135)
        Me.GbTuner.TabIndex = 0
        Me.GbTuner.TabStop = False
        Me.GbTuner.Text = "Настроечная информация"
        '
        'btnTunerHelp
        '
        Me.btnTunerHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTunerHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTunerHelp.Image = Global.ELSANOR.My.Resources.Resources.img_Question_20x20
        Me.btnTunerHelp.Location = New System.Drawing.Point(675, 112)
        Me.btnTunerHelp.Name = "btnTunerHelp"
        Me.btnTunerHelp.Size = New System.Drawing.Size(20, 20)
        Me.btnTunerHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.btnTunerHelp.TabIndex = 264
        Me.btnTunerHelp.TabStop = False
        '
        'btnTunerFileName
        '
        Me.btnTunerFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTunerFileName.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTunerFileName.Location = New System.Drawing.Point(608, 84)
        Me.btnTunerFileName.Name = "btnTunerFileName"
        Me.btnTunerFileName.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerFileName.TabIndex = 8
        Me.btnTunerFileName.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerFileName, "Настройка имени файла письма с сальдо по УК")
        '
        'btnRestoreTemplate
        '
        Me.btnRestoreTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestoreTemplate.Enabled = False
        Me.btnRestoreTemplate.Image = Global.ELSANOR.My.Resources.Resources.img_Restore_16x16
        Me.btnRestoreTemplate.Location = New System.Drawing.Point(640, 108)
        Me.btnRestoreTemplate.Name = "btnRestoreTemplate"
        Me.btnRestoreTemplate.Size = New System.Drawing.Size(26, 22)
        Me.btnRestoreTemplate.TabIndex = 11
        Me.btnRestoreTemplate.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnRestoreTemplate, "Восстановление шаблона письма из резервной копии")
        '
        'BtnFolderTemplateBrowser
        '
        Me.BtnFolderTemplateBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderTemplateBrowser.Image = Global.ELSANOR.My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderTemplateBrowser.Location = New System.Drawing.Point(576, 108)
        Me.BtnFolderTemplateBrowser.Name = "BtnFolderTemplateBrowser"
        Me.BtnFolderTemplateBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderTemplateBrowser.TabIndex = 9
        Me.BtnFolderTemplateBrowser.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.BtnFolderTemplateBrowser, "Выбрать путь к Каталогу с шаблонами писем")
        '
        'TxtTemplatePath
        '
        Me.TxtTemplatePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtTemplatePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtTemplatePath.Location = New System.Drawing.Point(184, 109)
        Me.TxtTemplatePath.Name = "TxtTemplatePath"
        Me.TxtTemplatePath.ReadOnly = True
        Me.TxtTemplatePath.Size = New System.Drawing.Size(384, 20)
        Me.TxtTemplatePath.TabIndex = 6
        Me.TxtTemplatePath.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 109)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 20)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Каталог с шаблонами"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTunerTemplate
        '
        Me.btnTunerTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTunerTemplate.Enabled = False
        Me.btnTunerTemplate.Image = Global.ELSANOR.My.Resources.Resources.img_FileDOC_16x16
        Me.btnTunerTemplate.Location = New System.Drawing.Point(608, 108)
        Me.btnTunerTemplate.Name = "btnTunerTemplate"
        Me.btnTunerTemplate.Size = New System.Drawing.Size(26, 22)
        Me.btnTunerTemplate.TabIndex = 10
        Me.btnTunerTemplate.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerTemplate, "Просмотр и коррекция шаблона письма")
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.btnMonth_DATE_MAKE)
        Me.GroupBox6.Controls.Add(Me.TxtFIO)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.TxtDOLGNOST)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.txtTELEFON)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.TxtDATE_MAKE)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(690, 68)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Ответственное лицо, сформировавшее письмо"
        '
        'btnMonth_DATE_MAKE
        '
        Me.btnMonth_DATE_MAKE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMonth_DATE_MAKE.Image = Global.ELSANOR.My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_DATE_MAKE.Location = New System.Drawing.Point(655, 39)
        Me.btnMonth_DATE_MAKE.Name = "btnMonth_DATE_MAKE"
        Me.btnMonth_DATE_MAKE.Size = New System.Drawing.Size(26, 22)
        Me.btnMonth_DATE_MAKE.TabIndex = 136
        Me.btnMonth_DATE_MAKE.TabStop = False
        '
        'TxtFIO
        '
        Me.TxtFIO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtFIO.Location = New System.Drawing.Point(72, 16)
        Me.TxtFIO.MaxLength = 150
        Me.TxtFIO.Name = "TxtFIO"
        Me.TxtFIO.Size = New System.Drawing.Size(216, 20)
        Me.TxtFIO.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Silver
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 40)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(136, 20)
        Me.Label19.TabIndex = 37
        Me.Label19.Text = "Контактный телефон"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDOLGNOST
        '
        Me.TxtDOLGNOST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDOLGNOST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtDOLGNOST.Location = New System.Drawing.Point(392, 16)
        Me.TxtDOLGNOST.MaxLength = 100
        Me.TxtDOLGNOST.Name = "TxtDOLGNOST"
        Me.TxtDOLGNOST.Size = New System.Drawing.Size(288, 20)
        Me.TxtDOLGNOST.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(296, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Должность"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "ФИО"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTELEFON
        '
        Me.txtTELEFON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTELEFON.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtTELEFON.Location = New System.Drawing.Point(152, 40)
        Me.txtTELEFON.MaxLength = 50
        Me.txtTELEFON.Name = "txtTELEFON"
        Me.txtTELEFON.Size = New System.Drawing.Size(136, 20)
        Me.txtTELEFON.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(296, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(233, 20)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Дата формирования писем"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDATE_MAKE
        '
        Me.TxtDATE_MAKE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtDATE_MAKE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtDATE_MAKE.Location = New System.Drawing.Point(535, 40)
        Me.TxtDATE_MAKE.MaxLength = 10
        Me.TxtDATE_MAKE.Name = "TxtDATE_MAKE"
        Me.TxtDATE_MAKE.Size = New System.Drawing.Size(114, 20)
        Me.TxtDATE_MAKE.TabIndex = 4
        '
        'TxtFilePath
        '
        Me.TxtFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtFilePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TxtFilePath.Location = New System.Drawing.Point(184, 85)
        Me.TxtFilePath.Name = "TxtFilePath"
        Me.TxtFilePath.ReadOnly = True
        Me.TxtFilePath.Size = New System.Drawing.Size(384, 20)
        Me.TxtFilePath.TabIndex = 5
        Me.TxtFilePath.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 20)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Каталог для писем"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip_Comm
        '
        Me.ToolTip_Comm.AutoPopDelay = 5000
        Me.ToolTip_Comm.InitialDelay = 500
        Me.ToolTip_Comm.ReshowDelay = 10
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = Global.ELSANOR.My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(640, 15)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 15
        Me.btnFindResident.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnFindResident, "Поиск Клиента Банка")
        '
        'btnTunerRekvResident
        '
        Me.btnTunerRekvResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTunerRekvResident.Image = Global.ELSANOR.My.Resources.Resources.img_Settings_16x16
        Me.btnTunerRekvResident.Location = New System.Drawing.Point(671, 15)
        Me.btnTunerRekvResident.Name = "btnTunerRekvResident"
        Me.btnTunerRekvResident.Size = New System.Drawing.Size(26, 23)
        Me.btnTunerRekvResident.TabIndex = 34
        Me.btnTunerRekvResident.TabStop = False
        Me.ToolTip_Comm.SetToolTip(Me.btnTunerRekvResident, "Настройка реквизитов Клиента Банка")
        '
        'GbUslOtbora
        '
        Me.GbUslOtbora.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbUslOtbora.Controls.Add(Me.btnTunerRekvResident)
        Me.GbUslOtbora.Controls.Add(Me.txtD_CALC)
        Me.GbUslOtbora.Controls.Add(Me.GroupBox3)
        Me.GbUslOtbora.Controls.Add(Me.cmbKodContract)
        Me.GbUslOtbora.Controls.Add(Me.btnSelect)
        Me.GbUslOtbora.Controls.Add(Me.btnClear)
        Me.GbUslOtbora.Controls.Add(Me.Label8)
        Me.GbUslOtbora.Controls.Add(Me.Label7)
        Me.GbUslOtbora.Controls.Add(Me.cmbResidents)
        Me.GbUslOtbora.Controls.Add(Me.btnFindResident)
        Me.GbUslOtbora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GbUslOtbora.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbUslOtbora.Location = New System.Drawing.Point(8, 138)
        Me.GbUslOtbora.Name = "GbUslOtbora"
        Me.GbUslOtbora.Size = New System.Drawing.Size(706, 158)
        Me.GbUslOtbora.TabIndex = 13
        Me.GbUslOtbora.TabStop = False
        Me.GbUslOtbora.Text = "Условия отбора информации для формирования писем"
        '
        'txtD_CALC
        '
        Me.txtD_CALC.AcceptsReturn = True
        Me.txtD_CALC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtD_CALC.Location = New System.Drawing.Point(184, 83)
        Me.txtD_CALC.MaxLength = 10
        Me.txtD_CALC.Name = "txtD_CALC"
        Me.txtD_CALC.Size = New System.Drawing.Size(112, 20)
        Me.txtD_CALC.TabIndex = 17
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.rbtnNotNull)
        Me.GroupBox3.Controls.Add(Me.rbtnAll)
        Me.GroupBox3.Controls.Add(Me.rbtnMinus)
        Me.GroupBox3.Controls.Add(Me.rbtnPlus)
        Me.GroupBox3.Controls.Add(Me.rbtnNull)
        Me.GroupBox3.Controls.Add(Me.Label3_1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 63)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(688, 62)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = ""
        Me.GroupBox3.Text = "Сальдо расчётов в текущей валюте контракта"
        '
        'rbtnNotNull
        '
        Me.rbtnNotNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNotNull.Location = New System.Drawing.Point(264, 43)
        Me.rbtnNotNull.Name = "rbtnNotNull"
        Me.rbtnNotNull.Size = New System.Drawing.Size(111, 17)
        Me.rbtnNotNull.TabIndex = 22
        Me.rbtnNotNull.Text = "Ненулевое"
        '
        'rbtnAll
        '
        Me.rbtnAll.Checked = True
        Me.rbtnAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAll.Location = New System.Drawing.Point(8, 43)
        Me.rbtnAll.Name = "rbtnAll"
        Me.rbtnAll.Size = New System.Drawing.Size(112, 17)
        Me.rbtnAll.TabIndex = 18
        Me.rbtnAll.TabStop = True
        Me.rbtnAll.Text = "Любое"
        '
        'rbtnMinus
        '
        Me.rbtnMinus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnMinus.Location = New System.Drawing.Point(548, 43)
        Me.rbtnMinus.Name = "rbtnMinus"
        Me.rbtnMinus.Size = New System.Drawing.Size(120, 17)
        Me.rbtnMinus.TabIndex = 24
        Me.rbtnMinus.Text = "Отрицательное"
        '
        'rbtnPlus
        '
        Me.rbtnPlus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPlus.Location = New System.Drawing.Point(395, 43)
        Me.rbtnPlus.Name = "rbtnPlus"
        Me.rbtnPlus.Size = New System.Drawing.Size(121, 17)
        Me.rbtnPlus.TabIndex = 23
        Me.rbtnPlus.Text = "Положительное"
        '
        'rbtnNull
        '
        Me.rbtnNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNull.Location = New System.Drawing.Point(136, 43)
        Me.rbtnNull.Name = "rbtnNull"
        Me.rbtnNull.Size = New System.Drawing.Size(111, 17)
        Me.rbtnNull.TabIndex = 19
        Me.rbtnNull.Text = "Нулевое"
        '
        'Label3_1
        '
        Me.Label3_1.BackColor = System.Drawing.Color.Silver
        Me.Label3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3_1.Location = New System.Drawing.Point(8, 20)
        Me.Label3_1.Name = "Label3_1"
        Me.Label3_1.Size = New System.Drawing.Size(160, 20)
        Me.Label3_1.TabIndex = 0
        Me.Label3_1.Text = "по состоянию на"
        Me.Label3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKodContract
        '
        Me.cmbKodContract.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbKodContract.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKodContract.Location = New System.Drawing.Point(184, 40)
        Me.cmbKodContract.Name = "cmbKodContract"
        Me.cmbKodContract.Size = New System.Drawing.Size(512, 21)
        Me.cmbKodContract.TabIndex = 16
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(473, 130)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(224, 23)
        Me.btnSelect.TabIndex = 23
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(8, 130)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(224, 23)
        Me.btnClear.TabIndex = 22
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Тип контракта"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 20)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Клиент Банка"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(184, 16)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(450, 21)
        Me.cmbResidents.TabIndex = 14
        '
        'GBTypeDoing
        '
        Me.GBTypeDoing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBTypeDoing.Controls.Add(Me.rbtnPDF)
        Me.GBTypeDoing.Controls.Add(Me.rbtnDOC)
        Me.GBTypeDoing.Controls.Add(Me.chkboxToLog)
        Me.GBTypeDoing.Controls.Add(Me.chkboxToFile)
        Me.GBTypeDoing.Controls.Add(Me.chkboxToPrint)
        Me.GBTypeDoing.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GBTypeDoing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GBTypeDoing.Location = New System.Drawing.Point(8, 469)
        Me.GBTypeDoing.Name = "GBTypeDoing"
        Me.GBTypeDoing.Size = New System.Drawing.Size(368, 72)
        Me.GBTypeDoing.TabIndex = 29
        Me.GBTypeDoing.TabStop = False
        Me.GBTypeDoing.Text = "Действия, выполняемые при формировании писем"
        '
        'rbtnPDF
        '
        Me.rbtnPDF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPDF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPDF.Location = New System.Drawing.Point(206, 32)
        Me.rbtnPDF.Name = "rbtnPDF"
        Me.rbtnPDF.Size = New System.Drawing.Size(65, 20)
        Me.rbtnPDF.TabIndex = 40
        Me.rbtnPDF.Text = ".pdf"
        '
        'rbtnDOC
        '
        Me.rbtnDOC.Checked = True
        Me.rbtnDOC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnDOC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDOC.Location = New System.Drawing.Point(144, 32)
        Me.rbtnDOC.Name = "rbtnDOC"
        Me.rbtnDOC.Size = New System.Drawing.Size(62, 20)
        Me.rbtnDOC.TabIndex = 39
        Me.rbtnDOC.TabStop = True
        Me.rbtnDOC.Text = ".doc"
        '
        'chkboxToLog
        '
        Me.chkboxToLog.Checked = True
        Me.chkboxToLog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxToLog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkboxToLog.Location = New System.Drawing.Point(8, 51)
        Me.chkboxToLog.Name = "chkboxToLog"
        Me.chkboxToLog.Size = New System.Drawing.Size(336, 16)
        Me.chkboxToLog.TabIndex = 32
        Me.chkboxToLog.Text = "Фиксация факта формирования в Журнале "
        '
        'chkboxToFile
        '
        Me.chkboxToFile.Checked = True
        Me.chkboxToFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkboxToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkboxToFile.Location = New System.Drawing.Point(8, 35)
        Me.chkboxToFile.Name = "chkboxToFile"
        Me.chkboxToFile.Size = New System.Drawing.Size(130, 16)
        Me.chkboxToFile.TabIndex = 31
        Me.chkboxToFile.Text = "Запись в файлы:"
        '
        'chkboxToPrint
        '
        Me.chkboxToPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkboxToPrint.Location = New System.Drawing.Point(8, 19)
        Me.chkboxToPrint.Name = "chkboxToPrint"
        Me.chkboxToPrint.Size = New System.Drawing.Size(336, 16)
        Me.chkboxToPrint.TabIndex = 30
        Me.chkboxToPrint.Text = "Печать на принтер"
        '
        'btnShowJournal
        '
        Me.btnShowJournal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnShowJournal.Location = New System.Drawing.Point(384, 519)
        Me.btnShowJournal.Name = "btnShowJournal"
        Me.btnShowJournal.Size = New System.Drawing.Size(224, 23)
        Me.btnShowJournal.TabIndex = 34
        Me.btnShowJournal.Text = "Журнал формирования писем"
        '
        'FrmUVED_SALDO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(720, 546)
        Me.Controls.Add(Me.btnShowJournal)
        Me.Controls.Add(Me.GBTypeDoing)
        Me.Controls.Add(Me.GbUslOtbora)
        Me.Controls.Add(Me.GbTuner)
        Me.Controls.Add(Me.GbContent)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnMake)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmUVED_SALDO"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "FrmUVED_SALDO"
        Me.Text = "Формирование писем с сальдо по УК"
        Me.GbContent.ResumeLayout(False)
        CType(Me.GridDoc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GbTuner.ResumeLayout(False)
        Me.GbTuner.PerformLayout()
        CType(Me.btnTunerHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GbUslOtbora.ResumeLayout(False)
        Me.GbUslOtbora.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GBTypeDoing.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
