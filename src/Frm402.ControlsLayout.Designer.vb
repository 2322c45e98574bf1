Partial Class Frm402
    Inherits System.Windows.Forms.Form

    'Требуется системой конструктора форм Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm402))
        Me.grMon = New System.Windows.Forms.GroupBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbE_MAIL = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbFIO_BOSS = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmbFIO_ISPOLNITEL = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.tbTELEFON = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnMonth_DATA = New System.Windows.Forms.Button()
        Me.tbDATA = New System.Windows.Forms.TextBox()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnViewTelex = New System.Windows.Forms.Button()
        Me.FBDToExport = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip402 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.tbDOL_BOSS = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.tbDOL_ISPOLNITEL = New System.Windows.Forms.TextBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.tbFTX = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.cmbTUName = New System.Windows.Forms.ComboBox()
        Me.cmbTUCode = New System.Windows.Forms.ComboBox()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnFind = New System.Windows.Forms.Button()
        Me.tbPath = New System.Windows.Forms.TextBox()
        Me.btnProtokol = New System.Windows.Forms.Button()
        Me.grdBANKS = New System.Windows.Forms.DataGrid()
        Me.btnCurBank = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.grMon.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.grdBANKS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grMon
        '
        Me.grMon.Controls.Add(Me.cmbYear)
        Me.grMon.Controls.Add(Me.cmbMonth)
        Me.grMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grMon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grMon.Location = New System.Drawing.Point(8, 4)
        Me.grMon.Name = "grMon"
        Me.grMon.Size = New System.Drawing.Size(366, 48)
        Me.grMon.TabIndex = 3
        Me.grMon.TabStop = False
        Me.grMon.Text = "Отчётный месяц и год"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(268, 20)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(89, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 5
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(11, 20)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(251, 21)
        Me.cmbMonth.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbE_MAIL)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 287)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(618, 48)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Адрес электронной почты"
        '
        'tbE_MAIL
        '
        Me.tbE_MAIL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbE_MAIL.Location = New System.Drawing.Point(11, 20)
        Me.tbE_MAIL.MaxLength = 100
        Me.tbE_MAIL.Name = "tbE_MAIL"
        Me.tbE_MAIL.Size = New System.Drawing.Size(598, 20)
        Me.tbE_MAIL.TabIndex = 22
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbFIO_BOSS)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(341, 132)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(285, 49)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ф.И.О. Руководителя"
        '
        'cmbFIO_BOSS
        '
        Me.cmbFIO_BOSS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO_BOSS.Location = New System.Drawing.Point(11, 20)
        Me.cmbFIO_BOSS.MaxLength = 100
        Me.cmbFIO_BOSS.Name = "cmbFIO_BOSS"
        Me.cmbFIO_BOSS.Size = New System.Drawing.Size(265, 21)
        Me.cmbFIO_BOSS.TabIndex = 11
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmbFIO_ISPOLNITEL)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(341, 186)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(285, 48)
        Me.GroupBox3.TabIndex = 14
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ф.И.О. Исполнителя"
        '
        'cmbFIO_ISPOLNITEL
        '
        Me.cmbFIO_ISPOLNITEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO_ISPOLNITEL.ItemHeight = 13
        Me.cmbFIO_ISPOLNITEL.Location = New System.Drawing.Point(11, 20)
        Me.cmbFIO_ISPOLNITEL.MaxLength = 100
        Me.cmbFIO_ISPOLNITEL.Name = "cmbFIO_ISPOLNITEL"
        Me.cmbFIO_ISPOLNITEL.Size = New System.Drawing.Size(265, 21)
        Me.cmbFIO_ISPOLNITEL.TabIndex = 15
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.tbTELEFON)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 237)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(319, 48)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Телефон"
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Location = New System.Drawing.Point(11, 20)
        Me.tbTELEFON.MaxLength = 100
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(299, 20)
        Me.tbTELEFON.TabIndex = 17
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnMonth_DATA)
        Me.GroupBox4.Controls.Add(Me.tbDATA)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(341, 237)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(285, 48)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Дата"
        '
        'btnMonth_DATA
        '
        Me.btnMonth_DATA.Image = My.Resources.img_Calendar_16x16
        Me.btnMonth_DATA.Location = New System.Drawing.Point(178, 19)
        Me.btnMonth_DATA.Name = "btnMonth_DATA"
        Me.btnMonth_DATA.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_DATA.TabIndex = 20
        Me.btnMonth_DATA.TabStop = False
        '
        'tbDATA
        '
        Me.tbDATA.Location = New System.Drawing.Point(11, 20)
        Me.tbDATA.MaxLength = 10
        Me.tbDATA.Name = "tbDATA"
        Me.tbDATA.Size = New System.Drawing.Size(161, 20)
        Me.tbDATA.TabIndex = 19
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Location = New System.Drawing.Point(634, 13)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(176, 32)
        Me.btnRun.TabIndex = 29
        Me.btnRun.Text = "Сформировать отчёт"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(634, 659)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(176, 32)
        Me.btnExit.TabIndex = 34
        Me.btnExit.Text = "Закрыть"
        '
        'btnViewTelex
        '
        Me.btnViewTelex.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewTelex.Location = New System.Drawing.Point(634, 89)
        Me.btnViewTelex.Name = "btnViewTelex"
        Me.btnViewTelex.Size = New System.Drawing.Size(176, 32)
        Me.btnViewTelex.TabIndex = 31
        Me.btnViewTelex.Text = "Просмотреть файл"
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.tbDOL_BOSS)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox13.Location = New System.Drawing.Point(8, 132)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(319, 49)
        Me.GroupBox13.TabIndex = 8
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Должность Руководителя"
        '
        'tbDOL_BOSS
        '
        Me.tbDOL_BOSS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOL_BOSS.Location = New System.Drawing.Point(11, 20)
        Me.tbDOL_BOSS.MaxLength = 100
        Me.tbDOL_BOSS.Name = "tbDOL_BOSS"
        Me.tbDOL_BOSS.Size = New System.Drawing.Size(299, 20)
        Me.tbDOL_BOSS.TabIndex = 9
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.tbDOL_ISPOLNITEL)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 186)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(319, 49)
        Me.GroupBox10.TabIndex = 12
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Должность Исполнителя"
        '
        'tbDOL_ISPOLNITEL
        '
        Me.tbDOL_ISPOLNITEL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOL_ISPOLNITEL.Location = New System.Drawing.Point(11, 20)
        Me.tbDOL_ISPOLNITEL.MaxLength = 100
        Me.tbDOL_ISPOLNITEL.Name = "tbDOL_ISPOLNITEL"
        Me.tbDOL_ISPOLNITEL.Size = New System.Drawing.Size(299, 20)
        Me.tbDOL_ISPOLNITEL.TabIndex = 13
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.tbFTX)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox16.Location = New System.Drawing.Point(8, 394)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(618, 48)
        Me.GroupBox16.TabIndex = 26
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Сообщение к отчёту"
        '
        'tbFTX
        '
        Me.tbFTX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbFTX.Location = New System.Drawing.Point(11, 20)
        Me.tbFTX.MaxLength = 0
        Me.tbFTX.Name = "tbFTX"
        Me.tbFTX.Size = New System.Drawing.Size(601, 20)
        Me.tbFTX.TabIndex = 27
        '
        'GroupBox17
        '
        Me.GroupBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox17.Controls.Add(Me.cmbTUName)
        Me.GroupBox17.Controls.Add(Me.cmbTUCode)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox17.Location = New System.Drawing.Point(8, 341)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(618, 48)
        Me.GroupBox17.TabIndex = 23
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Код ТУ Банка России"
        '
        'cmbTUName
        '
        Me.cmbTUName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTUName.DisplayMember = "Name"
        Me.cmbTUName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTUName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTUName.FormattingEnabled = True
        Me.cmbTUName.Location = New System.Drawing.Point(71, 20)
        Me.cmbTUName.Name = "cmbTUName"
        Me.cmbTUName.Size = New System.Drawing.Size(538, 21)
        Me.cmbTUName.TabIndex = 25
        Me.cmbTUName.ValueMember = "Code"
        '
        'cmbTUCode
        '
        Me.cmbTUCode.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbTUCode.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbTUCode.DisplayMember = "Code"
        Me.cmbTUCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTUCode.FormattingEnabled = True
        Me.cmbTUCode.Location = New System.Drawing.Point(11, 20)
        Me.cmbTUCode.MaxLength = 2
        Me.cmbTUCode.Name = "cmbTUCode"
        Me.cmbTUCode.Size = New System.Drawing.Size(54, 21)
        Me.cmbTUCode.TabIndex = 24
        Me.cmbTUCode.ValueMember = "Code"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 801
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 702)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(818, 32)
        Me.StatusBar1.TabIndex = 28
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.BtnFind)
        Me.GroupBox7.Controls.Add(Me.tbPath)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 58)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(618, 68)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Полный путь к файлу *"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(8, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(470, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "(*) Файл соответствует формату для экспорта данных в программный комплекс ""Дельта"""
        '
        'BtnFind
        '
        Me.BtnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFind.Image = My.Resources.img_Folder_16x16
        Me.BtnFind.Location = New System.Drawing.Point(585, 15)
        Me.BtnFind.Name = "BtnFind"
        Me.BtnFind.Size = New System.Drawing.Size(24, 22)
        Me.BtnFind.TabIndex = 6
        Me.BtnFind.TabStop = False
        Me.BtnFind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPath
        '
        Me.tbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPath.Location = New System.Drawing.Point(8, 16)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.ReadOnly = True
        Me.tbPath.Size = New System.Drawing.Size(571, 20)
        Me.tbPath.TabIndex = 6
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnProtokol.Location = New System.Drawing.Point(634, 51)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(176, 32)
        Me.btnProtokol.TabIndex = 30
        Me.btnProtokol.Text = "Протокол"
        '
        'grdBANKS
        '
        Me.grdBANKS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBANKS.CaptionText = "Список Банков / Филиалов Банков (с БИКом/Рег.номером) информация по которым будет включена в отчёт"
        Me.grdBANKS.DataMember = ""
        Me.grdBANKS.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.grdBANKS.Location = New System.Drawing.Point(8, 448)
        Me.grdBANKS.Name = "grdBANKS"
        Me.grdBANKS.ReadOnly = True
        Me.grdBANKS.Size = New System.Drawing.Size(618, 243)
        Me.grdBANKS.TabIndex = 28
        Me.grdBANKS.TabStop = False
        '
        'btnCurBank
        '
        Me.btnCurBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCurBank.Enabled = False
        Me.btnCurBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnCurBank.Location = New System.Drawing.Point(634, 448)
        Me.btnCurBank.Name = "btnCurBank"
        Me.btnCurBank.Size = New System.Drawing.Size(176, 39)
        Me.btnCurBank.TabIndex = 33
        Me.btnCurBank.Text = "Выбрать только текущий Банк/Филиал"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(634, 127)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(176, 34)
        Me.btnPrint.TabIndex = 32
        Me.btnPrint.Text = "Просмотреть отчёт"
        '
        'Frm402
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(818, 734)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnCurBank)
        Me.Controls.Add(Me.grdBANKS)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.grMon)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.btnViewTelex)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm402"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "Frm402"
        Me.Text = "Отчёт по форме 0409402"
        Me.grMon.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.grdBANKS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnMonth_DATA As System.Windows.Forms.Button
    Friend WithEvents ToolTip402 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOL_BOSS As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDOL_ISPOLNITEL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents tbFTX As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTUName As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTUCode As System.Windows.Forms.ComboBox
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents tbPath As System.Windows.Forms.TextBox
    Friend WithEvents btnProtokol As System.Windows.Forms.Button
    Friend WithEvents grdBANKS As System.Windows.Forms.DataGrid
    Friend WithEvents btnCurBank As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents cmbYear As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFIO_ISPOLNITEL As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents tbTELEFON As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tbDATA As System.Windows.Forms.TextBox
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

End Class
