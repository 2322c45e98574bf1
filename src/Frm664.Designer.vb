Partial Class Frm664
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm664))
        Me.grMon = New System.Windows.Forms.GroupBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbE_MAIL = New System.Windows.Forms.TextBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.tbPath = New System.Windows.Forms.TextBox()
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
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnFillRest = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnViewTelex = New System.Windows.Forms.Button()
        Me.FBDToExport = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnCalcDop = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rbtnPeriod = New System.Windows.Forms.RadioButton()
        Me.rbtnDec = New System.Windows.Forms.RadioButton()
        Me.rbtnMon = New System.Windows.Forms.RadioButton()
        Me.grDec = New System.Windows.Forms.GroupBox()
        Me.cmbDec = New System.Windows.Forms.ComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.tbBIK_OTPRAVITEL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbID_OTPRAVITEL = New System.Windows.Forms.TextBox()
        Me.tbID_POLUCHATEL = New System.Windows.Forms.TextBox()
        Me.ToolTip664 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbFileNameES = New System.Windows.Forms.TextBox()
        Me.tbFileNameXML_CB = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbBIK_POLUCHATEL = New System.Windows.Forms.TextBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.tbDOL_BOSS = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.tbDOL_ISPOLNITEL = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.tbDOL_ACC = New System.Windows.Forms.TextBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.cmbFIO_ACC = New System.Windows.Forms.ComboBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.tbFTX = New System.Windows.Forms.TextBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.cmbTUName = New System.Windows.Forms.ComboBox()
        Me.cmbTUCode = New System.Windows.Forms.ComboBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.chkPTK_PCD = New System.Windows.Forms.CheckBox()
        Me.grbXML = New System.Windows.Forms.GroupBox()
        Me.chkXML_CB = New System.Windows.Forms.CheckBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.btnSelXMLPath = New System.Windows.Forms.Button()
        Me.tbPathXML_CB = New System.Windows.Forms.TextBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.grbPeriod = New System.Windows.Forms.GroupBox()
        Me.btnPeriodSelect = New System.Windows.Forms.Button()
        Me.tbD_BEG = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnMonth_D_PO = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnMonth_D_C = New System.Windows.Forms.Button()
        Me.tbD_END = New System.Windows.Forms.TextBox()
        Me.grMon.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.grDec.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.grbXML.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbPeriod.SuspendLayout()
        Me.SuspendLayout()
        '
        'grMon
        '
        Me.grMon.Controls.Add(Me.cmbYear)
        Me.grMon.Controls.Add(Me.cmbMonth)
        Me.grMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grMon.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grMon.Location = New System.Drawing.Point(8, 62)
        Me.grMon.Name = "grMon"
        Me.grMon.Size = New System.Drawing.Size(213, 48)
        Me.grMon.TabIndex = 3
        Me.grMon.TabStop = False
        Me.grMon.Text = "Отчётный месяц и год"
        '
        'cmbYear
        '
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Location = New System.Drawing.Point(141, 20)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.Size = New System.Drawing.Size(60, 21)
        Me.cmbYear.Sorted = True
        Me.cmbYear.TabIndex = 5
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Location = New System.Drawing.Point(11, 20)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.Size = New System.Drawing.Size(126, 21)
        Me.cmbMonth.TabIndex = 4
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.tbE_MAIL)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 337)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(598, 48)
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
        Me.tbE_MAIL.Size = New System.Drawing.Size(578, 20)
        Me.tbE_MAIL.TabIndex = 22
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox9.Controls.Add(Me.tbPath)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox9.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(320, 48)
        Me.GroupBox9.TabIndex = 15
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Каталог файла электронного сообщения "
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(288, 15)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(23, 21)
        Me.BtnFolderBrowser.TabIndex = 17
        Me.BtnFolderBrowser.TabStop = False
        Me.BtnFolderBrowser.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPath
        '
        Me.tbPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPath.Location = New System.Drawing.Point(8, 16)
        Me.tbPath.Name = "tbPath"
        Me.tbPath.ReadOnly = True
        Me.tbPath.Size = New System.Drawing.Size(272, 20)
        Me.tbPath.TabIndex = 16
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmbFIO_BOSS)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(321, 118)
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
        Me.cmbFIO_BOSS.TabIndex = 7
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.cmbFIO_ISPOLNITEL)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(321, 228)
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
        Me.cmbFIO_ISPOLNITEL.TabIndex = 11
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.tbTELEFON)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 283)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(289, 48)
        Me.GroupBox6.TabIndex = 16
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Телефон"
        '
        'tbTELEFON
        '
        Me.tbTELEFON.Location = New System.Drawing.Point(11, 20)
        Me.tbTELEFON.MaxLength = 100
        Me.tbTELEFON.Name = "tbTELEFON"
        Me.tbTELEFON.Size = New System.Drawing.Size(269, 20)
        Me.tbTELEFON.TabIndex = 17
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnMonth_DATA)
        Me.GroupBox4.Controls.Add(Me.tbDATA)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(311, 283)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(285, 48)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Дата"
        '
        'btnMonth_DATA
        '
        Me.btnMonth_DATA.Image = My.Resources.Resources.img_Calendar_16x16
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
        Me.btnRun.Location = New System.Drawing.Point(614, 13)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(176, 32)
        Me.btnRun.TabIndex = 16
        Me.btnRun.TabStop = False
        Me.btnRun.Text = "Сформировать отчёт"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(614, 96)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(176, 34)
        Me.btnPrint.TabIndex = 19
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "Просмотреть отчёт"
        '
        'btnFillRest
        '
        Me.btnFillRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFillRest.Location = New System.Drawing.Point(614, 53)
        Me.btnFillRest.Name = "btnFillRest"
        Me.btnFillRest.Size = New System.Drawing.Size(176, 34)
        Me.btnFillRest.TabIndex = 17
        Me.btnFillRest.TabStop = False
        Me.btnFillRest.Text = "Заполнить остатки на начало отчётного периода"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(614, 732)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(176, 32)
        Me.btnExit.TabIndex = 21
        Me.btnExit.TabStop = False
        Me.btnExit.Text = "Закрыть"
        '
        'btnViewTelex
        '
        Me.btnViewTelex.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewTelex.Location = New System.Drawing.Point(614, 136)
        Me.btnViewTelex.Name = "btnViewTelex"
        Me.btnViewTelex.Size = New System.Drawing.Size(176, 48)
        Me.btnViewTelex.TabIndex = 20
        Me.btnViewTelex.TabStop = False
        Me.btnViewTelex.Text = "Просмотреть электронное сообщение"
        '
        'btnCalcDop
        '
        Me.btnCalcDop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalcDop.Location = New System.Drawing.Point(614, 190)
        Me.btnCalcDop.Name = "btnCalcDop"
        Me.btnCalcDop.Size = New System.Drawing.Size(176, 56)
        Me.btnCalcDop.TabIndex = 29
        Me.btnCalcDop.TabStop = False
        Me.btnCalcDop.Text = "Выявить предыдущие отчётные периоды, в которых произошли изменения"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.rbtnPeriod)
        Me.GroupBox7.Controls.Add(Me.rbtnDec)
        Me.GroupBox7.Controls.Add(Me.rbtnMon)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(598, 48)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Вид отчётности"
        '
        'rbtnPeriod
        '
        Me.rbtnPeriod.AutoSize = True
        Me.rbtnPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPeriod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPeriod.Location = New System.Drawing.Point(174, 19)
        Me.rbtnPeriod.Name = "rbtnPeriod"
        Me.rbtnPeriod.Size = New System.Drawing.Size(409, 17)
        Me.rbtnPeriod.TabIndex = 3
        Me.rbtnPeriod.Text = "за указанный отчётный период (письмо ЦБ № ИН-019-12/18 от 28.02.2022) "
        Me.rbtnPeriod.UseVisualStyleBackColor = True
        '
        'rbtnDec
        '
        Me.rbtnDec.AutoSize = True
        Me.rbtnDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnDec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnDec.Location = New System.Drawing.Point(93, 19)
        Me.rbtnDec.Name = "rbtnDec"
        Me.rbtnDec.Size = New System.Drawing.Size(73, 17)
        Me.rbtnDec.TabIndex = 2
        Me.rbtnDec.Text = "декадная"
        Me.rbtnDec.UseVisualStyleBackColor = True
        '
        'rbtnMon
        '
        Me.rbtnMon.AutoSize = True
        Me.rbtnMon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnMon.Location = New System.Drawing.Point(11, 18)
        Me.rbtnMon.Name = "rbtnMon"
        Me.rbtnMon.Size = New System.Drawing.Size(74, 17)
        Me.rbtnMon.TabIndex = 1
        Me.rbtnMon.Text = "месячная"
        Me.rbtnMon.UseVisualStyleBackColor = True
        '
        'grDec
        '
        Me.grDec.Controls.Add(Me.cmbDec)
        Me.grDec.Enabled = False
        Me.grDec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grDec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grDec.Location = New System.Drawing.Point(227, 62)
        Me.grDec.Name = "grDec"
        Me.grDec.Size = New System.Drawing.Size(70, 48)
        Me.grDec.TabIndex = 6
        Me.grDec.TabStop = False
        Me.grDec.Text = "Декада"
        '
        'cmbDec
        '
        Me.cmbDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDec.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbDec.Location = New System.Drawing.Point(8, 20)
        Me.cmbDec.Name = "cmbDec"
        Me.cmbDec.Size = New System.Drawing.Size(49, 21)
        Me.cmbDec.TabIndex = 7
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.tbBIK_OTPRAVITEL)
        Me.GroupBox8.Controls.Add(Me.Label2)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.tbID_OTPRAVITEL)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 450)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(598, 48)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "БИК и Идентификатор абонента - отправителя сообщения"
        '
        'tbBIK_OTPRAVITEL
        '
        Me.tbBIK_OTPRAVITEL.Location = New System.Drawing.Point(106, 20)
        Me.tbBIK_OTPRAVITEL.MaxLength = 9
        Me.tbBIK_OTPRAVITEL.Name = "tbBIK_OTPRAVITEL"
        Me.tbBIK_OTPRAVITEL.Size = New System.Drawing.Size(146, 20)
        Me.tbBIK_OTPRAVITEL.TabIndex = 37
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(331, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 20)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Идентификатор"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(11, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 20)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "БИК"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbID_OTPRAVITEL
        '
        Me.tbID_OTPRAVITEL.Location = New System.Drawing.Point(468, 20)
        Me.tbID_OTPRAVITEL.MaxLength = 3
        Me.tbID_OTPRAVITEL.Name = "tbID_OTPRAVITEL"
        Me.tbID_OTPRAVITEL.Size = New System.Drawing.Size(77, 20)
        Me.tbID_OTPRAVITEL.TabIndex = 24
        Me.ToolTip664.SetToolTip(Me.tbID_OTPRAVITEL, "Последние три знака БИК или уникальный код, если нет БИКа, при условии сохранения" &
        " его уникальности в рамках региона")
        '
        'tbID_POLUCHATEL
        '
        Me.tbID_POLUCHATEL.Location = New System.Drawing.Point(468, 20)
        Me.tbID_POLUCHATEL.MaxLength = 3
        Me.tbID_POLUCHATEL.Name = "tbID_POLUCHATEL"
        Me.tbID_POLUCHATEL.Size = New System.Drawing.Size(77, 20)
        Me.tbID_POLUCHATEL.TabIndex = 27
        Me.ToolTip664.SetToolTip(Me.tbID_POLUCHATEL, "Последние три знака БИК или уникальный код, если нет БИКа, при условии сохранения" &
        " его уникальности в рамках региона")
        '
        'tbFileNameES
        '
        Me.tbFileNameES.Location = New System.Drawing.Point(8, 16)
        Me.tbFileNameES.MaxLength = 256
        Me.tbFileNameES.Name = "tbFileNameES"
        Me.tbFileNameES.ReadOnly = True
        Me.tbFileNameES.Size = New System.Drawing.Size(234, 20)
        Me.tbFileNameES.TabIndex = 16
        Me.ToolTip664.SetToolTip(Me.tbFileNameES, "Последние три знака БИК или уникальный код, если нет БИКа, при условии сохранения" &
        " его уникальности в рамках региона")
        '
        'tbFileNameXML_CB
        '
        Me.tbFileNameXML_CB.Location = New System.Drawing.Point(8, 16)
        Me.tbFileNameXML_CB.MaxLength = 256
        Me.tbFileNameXML_CB.Name = "tbFileNameXML_CB"
        Me.tbFileNameXML_CB.Size = New System.Drawing.Size(234, 20)
        Me.tbFileNameXML_CB.TabIndex = 16
        Me.ToolTip664.SetToolTip(Me.tbFileNameXML_CB, "Последние три знака БИК или уникальный код, если нет БИКа, при условии сохранения" &
        " его уникальности в рамках региона")
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.tbFileNameES)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox11.Location = New System.Drawing.Point(334, 21)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox11.TabIndex = 33
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Имя файла электронного сообщения"
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.Label3)
        Me.GroupBox12.Controls.Add(Me.Label1)
        Me.GroupBox12.Controls.Add(Me.tbID_POLUCHATEL)
        Me.GroupBox12.Controls.Add(Me.tbBIK_POLUCHATEL)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(8, 504)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(598, 48)
        Me.GroupBox12.TabIndex = 25
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "БИК и Идентификатор абонента - получателя сообщения"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(11, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 20)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "БИК"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(331, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 20)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Идентификатор"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbBIK_POLUCHATEL
        '
        Me.tbBIK_POLUCHATEL.Location = New System.Drawing.Point(106, 20)
        Me.tbBIK_POLUCHATEL.MaxLength = 9
        Me.tbBIK_POLUCHATEL.Name = "tbBIK_POLUCHATEL"
        Me.tbBIK_POLUCHATEL.Size = New System.Drawing.Size(146, 20)
        Me.tbBIK_POLUCHATEL.TabIndex = 26
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.tbDOL_BOSS)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox13.Location = New System.Drawing.Point(8, 118)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(299, 49)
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
        Me.tbDOL_BOSS.Size = New System.Drawing.Size(279, 20)
        Me.tbDOL_BOSS.TabIndex = 9
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.tbDOL_ISPOLNITEL)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 228)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(299, 49)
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
        Me.tbDOL_ISPOLNITEL.Size = New System.Drawing.Size(279, 20)
        Me.tbDOL_ISPOLNITEL.TabIndex = 13
        '
        'GroupBox14
        '
        Me.GroupBox14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox14.Controls.Add(Me.tbDOL_ACC)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox14.Location = New System.Drawing.Point(8, 173)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(299, 49)
        Me.GroupBox14.TabIndex = 37
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Должность Главного бухгалтера"
        '
        'tbDOL_ACC
        '
        Me.tbDOL_ACC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOL_ACC.Location = New System.Drawing.Point(11, 20)
        Me.tbDOL_ACC.MaxLength = 100
        Me.tbDOL_ACC.Name = "tbDOL_ACC"
        Me.tbDOL_ACC.Size = New System.Drawing.Size(279, 20)
        Me.tbDOL_ACC.TabIndex = 8
        '
        'GroupBox15
        '
        Me.GroupBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox15.Controls.Add(Me.cmbFIO_ACC)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox15.Location = New System.Drawing.Point(321, 173)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(285, 48)
        Me.GroupBox15.TabIndex = 38
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Ф.И.О. Главного бухгалтера"
        '
        'cmbFIO_ACC
        '
        Me.cmbFIO_ACC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIO_ACC.ItemHeight = 13
        Me.cmbFIO_ACC.Location = New System.Drawing.Point(11, 20)
        Me.cmbFIO_ACC.MaxLength = 100
        Me.cmbFIO_ACC.Name = "cmbFIO_ACC"
        Me.cmbFIO_ACC.Size = New System.Drawing.Size(265, 21)
        Me.cmbFIO_ACC.TabIndex = 9
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.tbFTX)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox16.Location = New System.Drawing.Point(8, 558)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(598, 48)
        Me.GroupBox16.TabIndex = 28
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
        Me.tbFTX.Size = New System.Drawing.Size(581, 20)
        Me.tbFTX.TabIndex = 29
        '
        'GroupBox17
        '
        Me.GroupBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox17.Controls.Add(Me.cmbTUName)
        Me.GroupBox17.Controls.Add(Me.cmbTUCode)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox17.Location = New System.Drawing.Point(8, 391)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(598, 48)
        Me.GroupBox17.TabIndex = 39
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
        Me.cmbTUName.Size = New System.Drawing.Size(518, 21)
        Me.cmbTUName.TabIndex = 7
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
        Me.cmbTUCode.TabIndex = 6
        Me.cmbTUCode.ValueMember = "Code"
        '
        'GroupBox18
        '
        Me.GroupBox18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox18.Controls.Add(Me.GroupBox9)
        Me.GroupBox18.Controls.Add(Me.chkPTK_PCD)
        Me.GroupBox18.Controls.Add(Me.GroupBox11)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 694)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(598, 75)
        Me.GroupBox18.TabIndex = 40
        Me.GroupBox18.TabStop = False
        '
        'chkPTK_PCD
        '
        Me.chkPTK_PCD.AutoSize = True
        Me.chkPTK_PCD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPTK_PCD.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkPTK_PCD.Location = New System.Drawing.Point(8, 0)
        Me.chkPTK_PCD.Name = "chkPTK_PCD"
        Me.chkPTK_PCD.Size = New System.Drawing.Size(441, 17)
        Me.chkPTK_PCD.TabIndex = 88
        Me.chkPTK_PCD.TabStop = False
        Me.chkPTK_PCD.Text = "Формирование файла электронного сообщения в формате ПТК ПСД"
        Me.chkPTK_PCD.UseVisualStyleBackColor = True
        '
        'grbXML
        '
        Me.grbXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbXML.Controls.Add(Me.chkXML_CB)
        Me.grbXML.Controls.Add(Me.GroupBox20)
        Me.grbXML.Controls.Add(Me.GroupBox21)
        Me.grbXML.Location = New System.Drawing.Point(8, 612)
        Me.grbXML.Name = "grbXML"
        Me.grbXML.Size = New System.Drawing.Size(598, 75)
        Me.grbXML.TabIndex = 89
        Me.grbXML.TabStop = False
        '
        'chkXML_CB
        '
        Me.chkXML_CB.AutoSize = True
        Me.chkXML_CB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkXML_CB.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkXML_CB.Location = New System.Drawing.Point(8, 0)
        Me.chkXML_CB.Name = "chkXML_CB"
        Me.chkXML_CB.Size = New System.Drawing.Size(497, 17)
        Me.chkXML_CB.TabIndex = 90
        Me.chkXML_CB.TabStop = False
        Me.chkXML_CB.Text = "Формирование XML файла электронного сообщения в формате Банка России"
        Me.chkXML_CB.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.btnSelXMLPath)
        Me.GroupBox20.Controls.Add(Me.tbPathXML_CB)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox20.Location = New System.Drawing.Point(8, 21)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(320, 48)
        Me.GroupBox20.TabIndex = 15
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Каталог файла электронного сообщения "
        '
        'btnSelXMLPath
        '
        Me.btnSelXMLPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelXMLPath.Image = My.Resources.Resources.img_Folder_16x16
        Me.btnSelXMLPath.Location = New System.Drawing.Point(288, 15)
        Me.btnSelXMLPath.Name = "btnSelXMLPath"
        Me.btnSelXMLPath.Size = New System.Drawing.Size(23, 22)
        Me.btnSelXMLPath.TabIndex = 17
        Me.btnSelXMLPath.TabStop = False
        Me.btnSelXMLPath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathXML_CB
        '
        Me.tbPathXML_CB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathXML_CB.Location = New System.Drawing.Point(8, 16)
        Me.tbPathXML_CB.Name = "tbPathXML_CB"
        Me.tbPathXML_CB.ReadOnly = True
        Me.tbPathXML_CB.Size = New System.Drawing.Size(272, 20)
        Me.tbPathXML_CB.TabIndex = 16
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.tbFileNameXML_CB)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox21.Location = New System.Drawing.Point(334, 21)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(248, 48)
        Me.GroupBox21.TabIndex = 33
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Имя файла электронного сообщения"
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 781
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.StatusBar1.Location = New System.Drawing.Point(0, 775)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel1})
        Me.StatusBar1.ShowPanels = True
        Me.StatusBar1.Size = New System.Drawing.Size(798, 32)
        Me.StatusBar1.TabIndex = 28
        '
        'grbPeriod
        '
        Me.grbPeriod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPeriod.Controls.Add(Me.btnPeriodSelect)
        Me.grbPeriod.Controls.Add(Me.tbD_BEG)
        Me.grbPeriod.Controls.Add(Me.Label9)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_PO)
        Me.grbPeriod.Controls.Add(Me.Label10)
        Me.grbPeriod.Controls.Add(Me.btnMonth_D_C)
        Me.grbPeriod.Controls.Add(Me.tbD_END)
        Me.grbPeriod.Enabled = False
        Me.grbPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.grbPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPeriod.Location = New System.Drawing.Point(303, 62)
        Me.grbPeriod.Name = "grbPeriod"
        Me.grbPeriod.Size = New System.Drawing.Size(303, 48)
        Me.grbPeriod.TabIndex = 1
        Me.grbPeriod.TabStop = False
        Me.grbPeriod.Text = "Отчётный период"
        '
        'btnPeriodSelect
        '
        Me.btnPeriodSelect.Image = My.Resources.Resources.img_Load_16x16
        Me.btnPeriodSelect.Location = New System.Drawing.Point(276, 16)
        Me.btnPeriodSelect.Name = "btnPeriodSelect"
        Me.btnPeriodSelect.Size = New System.Drawing.Size(23, 22)
        Me.btnPeriodSelect.TabIndex = 90
        Me.btnPeriodSelect.UseVisualStyleBackColor = True
        '
        'tbD_BEG
        '
        Me.tbD_BEG.Location = New System.Drawing.Point(24, 18)
        Me.tbD_BEG.MaxLength = 10
        Me.tbD_BEG.Name = "tbD_BEG"
        Me.tbD_BEG.Size = New System.Drawing.Size(80, 20)
        Me.tbD_BEG.TabIndex = 3
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(11, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "с"
        '
        'btnMonth_D_PO
        '
        Me.btnMonth_D_PO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_PO.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_PO.Location = New System.Drawing.Point(251, 16)
        Me.btnMonth_D_PO.Name = "btnMonth_D_PO"
        Me.btnMonth_D_PO.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_PO.TabIndex = 7
        Me.btnMonth_D_PO.TabStop = False
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(138, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "по"
        '
        'btnMonth_D_C
        '
        Me.btnMonth_D_C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnMonth_D_C.Image = My.Resources.Resources.img_Calendar_16x16
        Me.btnMonth_D_C.Location = New System.Drawing.Point(111, 17)
        Me.btnMonth_D_C.Name = "btnMonth_D_C"
        Me.btnMonth_D_C.Size = New System.Drawing.Size(23, 22)
        Me.btnMonth_D_C.TabIndex = 4
        Me.btnMonth_D_C.TabStop = False
        '
        'tbD_END
        '
        Me.tbD_END.Location = New System.Drawing.Point(165, 18)
        Me.tbD_END.MaxLength = 10
        Me.tbD_END.Name = "tbD_END"
        Me.tbD_END.Size = New System.Drawing.Size(80, 20)
        Me.tbD_END.TabIndex = 6
        '
        'Frm664
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(798, 807)
        Me.Controls.Add(Me.grbPeriod)
        Me.Controls.Add(Me.grDec)
        Me.Controls.Add(Me.grMon)
        Me.Controls.Add(Me.grbXML)
        Me.Controls.Add(Me.GroupBox18)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.GroupBox16)
        Me.Controls.Add(Me.GroupBox15)
        Me.Controls.Add(Me.GroupBox14)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox13)
        Me.Controls.Add(Me.GroupBox12)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.btnCalcDop)
        Me.Controls.Add(Me.btnViewTelex)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnFillRest)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "Frm664"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "Frm664"
        Me.Text = "Отчёт по форме 0409664"
        Me.grMon.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.grDec.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.grbXML.ResumeLayout(False)
        Me.grbXML.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbPeriod.ResumeLayout(False)
        Me.grbPeriod.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
