Partial Class FrmCloseAllPS
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCloseAllPS))
        Me.GbResidents = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkSaldo = New System.Windows.Forms.CheckBox()
        Me.rbtnNotNull = New System.Windows.Forms.RadioButton()
        Me.rbtnAll = New System.Windows.Forms.RadioButton()
        Me.rbtnOtr = New System.Windows.Forms.RadioButton()
        Me.rbtnPol = New System.Windows.Forms.RadioButton()
        Me.rbtnNull = New System.Windows.Forms.RadioButton()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.chkNoDoc = New System.Windows.Forms.CheckBox()
        Me.chk90days = New System.Windows.Forms.CheckBox()
        Me.tbN_PS_PO = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbN_PS_C = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbO_CLOSE = New System.Windows.Forms.ComboBox()
        Me.tbD_CLOSE = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkPdf = New System.Windows.Forms.CheckBox()
        Me.chkDoc = New System.Windows.Forms.CheckBox()
        Me.lbCopies = New System.Windows.Forms.Label()
        Me.nudCopies = New System.Windows.Forms.NumericUpDown()
        Me.chkCreateDirectory = New System.Windows.Forms.CheckBox()
        Me.lbFormat = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbPathToFile = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowser = New System.Windows.Forms.Button()
        Me.ChkPrintToFile = New System.Windows.Forms.CheckBox()
        Me.ChkPrintToPrinter = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ChkPrintVBK = New System.Windows.Forms.CheckBox()
        Me.ChkPrintPS = New System.Windows.Forms.CheckBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbPathToXML = New System.Windows.Forms.TextBox()
        Me.BtnFolderBrowserXML = New System.Windows.Forms.Button()
        Me.chkXML_VBK = New System.Windows.Forms.CheckBox()
        Me.TTO_CLOSE = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbClosePS = New System.Windows.Forms.ProgressBar()
        Me.grbPS_OPEN = New System.Windows.Forms.GroupBox()
        Me.gridPS = New BCCAS.Data.GridView()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_KONTR = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KVALK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUMK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_SALDO_ZADOL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PRIZ_138 = New BCCAS.Data.GridViewTextBoxColumn()
        Me.INN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END = New BCCAS.Data.GridViewTextBoxColumn()
        Me.gbDOC_PRED = New System.Windows.Forms.GroupBox()
        Me.tbDATE_DOC_PRED = New System.Windows.Forms.TextBox()
        Me.cmbTYPE_DOC_PRED = New System.Windows.Forms.ComboBox()
        Me.chkUseDOC_PRED = New System.Windows.Forms.CheckBox()
        Me.btnProtokol = New System.Windows.Forms.Button()
        Me.TabPS_Close = New System.Windows.Forms.TabControl()
        Me.TabClose = New System.Windows.Forms.TabPage()
        Me.TabVBKInfo = New System.Windows.Forms.TabPage()
        Me.gbUpolnomR2 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR2 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR2 = New System.Windows.Forms.TextBox()
        Me.tbDOLUpolnomR2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.gbUpolnomR1 = New System.Windows.Forms.GroupBox()
        Me.cmbFIOUpolnomR1 = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiR1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.tbDOLUpolnomB = New System.Windows.Forms.TextBox()
        Me.cmbFIOUpolnomB = New System.Windows.Forms.ComboBox()
        Me.tbDatePodpisiB = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabPrint = New System.Windows.Forms.TabPage()
        Me.tbDOLUpolnomR1 = New System.Windows.Forms.TextBox()
        Me.GbResidents.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grbPS_OPEN.SuspendLayout()
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbDOC_PRED.SuspendLayout()
        Me.TabPS_Close.SuspendLayout()
        Me.TabClose.SuspendLayout()
        Me.TabVBKInfo.SuspendLayout()
        Me.gbUpolnomR2.SuspendLayout()
        Me.gbUpolnomR1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'GbResidents
        '
        Me.GbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GbResidents.Controls.Add(Me.GroupBox3)
        Me.GbResidents.Controls.Add(Me.btnSelect)
        Me.GbResidents.Controls.Add(Me.btnClear)
        Me.GbResidents.Controls.Add(Me.chkNoDoc)
        Me.GbResidents.Controls.Add(Me.chk90days)
        Me.GbResidents.Controls.Add(Me.tbN_PS_PO)
        Me.GbResidents.Controls.Add(Me.Label4)
        Me.GbResidents.Controls.Add(Me.tbN_PS_C)
        Me.GbResidents.Controls.Add(Me.Label7)
        Me.GbResidents.Controls.Add(Me.Label8)
        Me.GbResidents.Controls.Add(Me.btnFindG)
        Me.GbResidents.Controls.Add(Me.cmbGroups)
        Me.GbResidents.Controls.Add(Me.Label3)
        Me.GbResidents.Controls.Add(Me.cmbResidents)
        Me.GbResidents.Controls.Add(Me.Label6)
        Me.GbResidents.Controls.Add(Me.btnFindResident)
        Me.GbResidents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GbResidents.Location = New System.Drawing.Point(8, 8)
        Me.GbResidents.Name = "GbResidents"
        Me.GbResidents.Size = New System.Drawing.Size(741, 252)
        Me.GbResidents.TabIndex = 0
        Me.GbResidents.TabStop = False
        Me.GbResidents.Text = "Условия отбора информации "
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkSaldo)
        Me.GroupBox3.Controls.Add(Me.rbtnNotNull)
        Me.GroupBox3.Controls.Add(Me.rbtnAll)
        Me.GroupBox3.Controls.Add(Me.rbtnOtr)
        Me.GroupBox3.Controls.Add(Me.rbtnPol)
        Me.GroupBox3.Controls.Add(Me.rbtnNull)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 149)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(723, 68)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = ""
        Me.GroupBox3.Text = "Сальдо  расчётов / задолженность по основному долгу "
        '
        'chkSaldo
        '
        Me.chkSaldo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSaldo.Location = New System.Drawing.Point(8, 19)
        Me.chkSaldo.Name = "chkSaldo"
        Me.chkSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSaldo.Size = New System.Drawing.Size(472, 20)
        Me.chkSaldo.TabIndex = 8
        Me.chkSaldo.Text = "Выводить информацию о сальдо расчётов / задолженности по основному долгу "
        '
        'rbtnNotNull
        '
        Me.rbtnNotNull.Enabled = False
        Me.rbtnNotNull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNotNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNotNull.Location = New System.Drawing.Point(222, 45)
        Me.rbtnNotNull.Name = "rbtnNotNull"
        Me.rbtnNotNull.Size = New System.Drawing.Size(88, 17)
        Me.rbtnNotNull.TabIndex = 11
        Me.rbtnNotNull.Text = "Не нулевое"
        '
        'rbtnAll
        '
        Me.rbtnAll.Checked = True
        Me.rbtnAll.Enabled = False
        Me.rbtnAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnAll.Location = New System.Drawing.Point(38, 45)
        Me.rbtnAll.Name = "rbtnAll"
        Me.rbtnAll.Size = New System.Drawing.Size(64, 17)
        Me.rbtnAll.TabIndex = 9
        Me.rbtnAll.TabStop = True
        Me.rbtnAll.Text = "Любое"
        '
        'rbtnOtr
        '
        Me.rbtnOtr.Enabled = False
        Me.rbtnOtr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnOtr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnOtr.Location = New System.Drawing.Point(470, 45)
        Me.rbtnOtr.Name = "rbtnOtr"
        Me.rbtnOtr.Size = New System.Drawing.Size(111, 17)
        Me.rbtnOtr.TabIndex = 13
        Me.rbtnOtr.Text = "Отрицательное"
        '
        'rbtnPol
        '
        Me.rbtnPol.Enabled = False
        Me.rbtnPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnPol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnPol.Location = New System.Drawing.Point(334, 45)
        Me.rbtnPol.Name = "rbtnPol"
        Me.rbtnPol.Size = New System.Drawing.Size(111, 17)
        Me.rbtnPol.TabIndex = 12
        Me.rbtnPol.Text = "Положительное"
        '
        'rbtnNull
        '
        Me.rbtnNull.Enabled = False
        Me.rbtnNull.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.rbtnNull.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbtnNull.Location = New System.Drawing.Point(126, 45)
        Me.rbtnNull.Name = "rbtnNull"
        Me.rbtnNull.Size = New System.Drawing.Size(72, 17)
        Me.rbtnNull.TabIndex = 10
        Me.rbtnNull.Text = "Нулевое"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSelect.Location = New System.Drawing.Point(511, 224)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(224, 23)
        Me.btnSelect.TabIndex = 15
        Me.btnSelect.Text = "Применить условия отбора"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClear.Location = New System.Drawing.Point(6, 224)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(224, 23)
        Me.btnClear.TabIndex = 14
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'chkNoDoc
        '
        Me.chkNoDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoDoc.Location = New System.Drawing.Point(8, 124)
        Me.chkNoDoc.Name = "chkNoDoc"
        Me.chkNoDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNoDoc.Size = New System.Drawing.Size(723, 20)
        Me.chkNoDoc.TabIndex = 7
        Me.chkNoDoc.Text = "В течение 90 календарных дней до текущей даты не было операций по платежам и подт" & _
    "верждающим документам"
        '
        'chk90days
        '
        Me.chk90days.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk90days.Location = New System.Drawing.Point(8, 98)
        Me.chk90days.Name = "chk90days"
        Me.chk90days.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk90days.Size = New System.Drawing.Size(651, 20)
        Me.chk90days.TabIndex = 6
        Me.chk90days.Text = "С даты завершения исполнения обязательств по контракту (кредитному договору) исто" & _
    "кло 90 календарных дней"
        '
        'tbN_PS_PO
        '
        Me.tbN_PS_PO.Location = New System.Drawing.Point(332, 65)
        Me.tbN_PS_PO.MaxLength = 8
        Me.tbN_PS_PO.Name = "tbN_PS_PO"
        Me.tbN_PS_PO.Size = New System.Drawing.Size(108, 20)
        Me.tbN_PS_PO.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(308, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 20)
        Me.Label4.TabIndex = 147
        Me.Label4.Text = "по"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbN_PS_C
        '
        Me.tbN_PS_C.Location = New System.Drawing.Point(193, 65)
        Me.tbN_PS_C.MaxLength = 8
        Me.tbN_PS_C.Name = "tbN_PS_C"
        Me.tbN_PS_C.Size = New System.Drawing.Size(108, 20)
        Me.tbN_PS_C.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(177, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(16, 20)
        Me.Label7.TabIndex = 144
        Me.Label7.Text = "с"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 20)
        Me.Label8.TabIndex = 143
        Me.Label8.Text = "Номер УК (1-8 разряд)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(705, 14)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 1
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(182, 15)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(517, 21)
        Me.cmbGroups.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 20)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = "Группа Клиентов Банка"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Location = New System.Drawing.Point(182, 40)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(517, 21)
        Me.cmbResidents.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 20)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Клиент Банка"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(705, 39)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 3
        Me.btnFindResident.TabStop = False
        '
        'cmbO_CLOSE
        '
        Me.cmbO_CLOSE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbO_CLOSE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbO_CLOSE.Location = New System.Drawing.Point(313, 266)
        Me.cmbO_CLOSE.MaxLength = 50
        Me.cmbO_CLOSE.Name = "cmbO_CLOSE"
        Me.cmbO_CLOSE.Size = New System.Drawing.Size(423, 21)
        Me.cmbO_CLOSE.TabIndex = 16
        '
        'tbD_CLOSE
        '
        Me.tbD_CLOSE.Location = New System.Drawing.Point(313, 291)
        Me.tbD_CLOSE.Name = "tbD_CLOSE"
        Me.tbD_CLOSE.Size = New System.Drawing.Size(108, 20)
        Me.tbD_CLOSE.TabIndex = 17
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Silver
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(13, 266)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(296, 20)
        Me.Label48.TabIndex = 4
        Me.Label48.Text = "Основание снятия с учёта контракта (договора)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 291)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(294, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Дата снятия с учёта контракта (договора)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.chkPdf)
        Me.GroupBox4.Controls.Add(Me.chkDoc)
        Me.GroupBox4.Controls.Add(Me.lbCopies)
        Me.GroupBox4.Controls.Add(Me.nudCopies)
        Me.GroupBox4.Controls.Add(Me.chkCreateDirectory)
        Me.GroupBox4.Controls.Add(Me.lbFormat)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.tbPathToFile)
        Me.GroupBox4.Controls.Add(Me.BtnFolderBrowser)
        Me.GroupBox4.Controls.Add(Me.ChkPrintToFile)
        Me.GroupBox4.Controls.Add(Me.ChkPrintToPrinter)
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 54)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(741, 90)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Способы печати"
        '
        'chkPdf
        '
        Me.chkPdf.AutoSize = True
        Me.chkPdf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPdf.Location = New System.Drawing.Point(631, 17)
        Me.chkPdf.Name = "chkPdf"
        Me.chkPdf.Size = New System.Drawing.Size(44, 17)
        Me.chkPdf.TabIndex = 24
        Me.chkPdf.Text = ".pdf"
        Me.chkPdf.UseVisualStyleBackColor = True
        Me.chkPdf.Visible = False
        '
        'chkDoc
        '
        Me.chkDoc.AutoSize = True
        Me.chkDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDoc.Location = New System.Drawing.Point(564, 17)
        Me.chkDoc.Name = "chkDoc"
        Me.chkDoc.Size = New System.Drawing.Size(47, 17)
        Me.chkDoc.TabIndex = 23
        Me.chkDoc.Text = ".doc"
        Me.chkDoc.UseVisualStyleBackColor = True
        Me.chkDoc.Visible = False
        '
        'lbCopies
        '
        Me.lbCopies.AutoSize = True
        Me.lbCopies.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbCopies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbCopies.Location = New System.Drawing.Point(152, 18)
        Me.lbCopies.Name = "lbCopies"
        Me.lbCopies.Size = New System.Drawing.Size(41, 13)
        Me.lbCopies.TabIndex = 32
        Me.lbCopies.Text = "Копии:"
        Me.lbCopies.Visible = False
        '
        'nudCopies
        '
        Me.nudCopies.Location = New System.Drawing.Point(205, 14)
        Me.nudCopies.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Name = "nudCopies"
        Me.nudCopies.Size = New System.Drawing.Size(48, 20)
        Me.nudCopies.TabIndex = 31
        Me.nudCopies.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCopies.Visible = False
        '
        'chkCreateDirectory
        '
        Me.chkCreateDirectory.AutoSize = True
        Me.chkCreateDirectory.Enabled = False
        Me.chkCreateDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreateDirectory.Location = New System.Drawing.Point(264, 65)
        Me.chkCreateDirectory.Name = "chkCreateDirectory"
        Me.chkCreateDirectory.Size = New System.Drawing.Size(384, 17)
        Me.chkCreateDirectory.TabIndex = 28
        Me.chkCreateDirectory.Text = "Создать папку для каждого Клиента ([Наименование Клиента]_[ИНН])"
        Me.chkCreateDirectory.UseVisualStyleBackColor = True
        '
        'lbFormat
        '
        Me.lbFormat.AutoSize = True
        Me.lbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbFormat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbFormat.Location = New System.Drawing.Point(503, 18)
        Me.lbFormat.Name = "lbFormat"
        Me.lbFormat.Size = New System.Drawing.Size(52, 13)
        Me.lbFormat.TabIndex = 22
        Me.lbFormat.Text = "Формат:"
        Me.lbFormat.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(248, 43)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Каталог для файлов с печатными формами документов"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToFile
        '
        Me.tbPathToFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToFile.Enabled = False
        Me.tbPathToFile.Location = New System.Drawing.Point(264, 39)
        Me.tbPathToFile.Name = "tbPathToFile"
        Me.tbPathToFile.Size = New System.Drawing.Size(437, 20)
        Me.tbPathToFile.TabIndex = 26
        '
        'BtnFolderBrowser
        '
        Me.BtnFolderBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowser.Enabled = False
        Me.BtnFolderBrowser.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowser.Location = New System.Drawing.Point(709, 38)
        Me.BtnFolderBrowser.Name = "BtnFolderBrowser"
        Me.BtnFolderBrowser.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowser.TabIndex = 27
        '
        'ChkPrintToFile
        '
        Me.ChkPrintToFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToFile.Location = New System.Drawing.Point(264, 15)
        Me.ChkPrintToFile.Name = "ChkPrintToFile"
        Me.ChkPrintToFile.Size = New System.Drawing.Size(208, 21)
        Me.ChkPrintToFile.TabIndex = 21
        Me.ChkPrintToFile.Text = "Печать в файл"
        '
        'ChkPrintToPrinter
        '
        Me.ChkPrintToPrinter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintToPrinter.Location = New System.Drawing.Point(8, 15)
        Me.ChkPrintToPrinter.Name = "ChkPrintToPrinter"
        Me.ChkPrintToPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintToPrinter.Size = New System.Drawing.Size(138, 21)
        Me.ChkPrintToPrinter.TabIndex = 20
        Me.ChkPrintToPrinter.Text = "Печать на принтер"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ChkPrintVBK)
        Me.GroupBox2.Controls.Add(Me.ChkPrintPS)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(741, 40)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Документы для печати"
        '
        'ChkPrintVBK
        '
        Me.ChkPrintVBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintVBK.Location = New System.Drawing.Point(210, 16)
        Me.ChkPrintVBK.Name = "ChkPrintVBK"
        Me.ChkPrintVBK.Size = New System.Drawing.Size(104, 20)
        Me.ChkPrintVBK.TabIndex = 18
        Me.ChkPrintVBK.Text = "Печатать ВБК"
        '
        'ChkPrintPS
        '
        Me.ChkPrintPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPrintPS.Location = New System.Drawing.Point(8, 16)
        Me.ChkPrintPS.Name = "ChkPrintPS"
        Me.ChkPrintPS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPrintPS.Size = New System.Drawing.Size(176, 20)
        Me.ChkPrintPS.TabIndex = 17
        Me.ChkPrintPS.Text = "Печатать раздел I ВБК"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Location = New System.Drawing.Point(580, 638)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(92, 23)
        Me.btnPrint.TabIndex = 41
        Me.btnPrint.TabStop = False
        Me.btnPrint.Text = "Выполнить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(678, 638)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(92, 23)
        Me.BtnExit.TabIndex = 42
        Me.BtnExit.TabStop = False
        Me.BtnExit.Text = "Закрыть"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.tbPathToXML)
        Me.GroupBox1.Controls.Add(Me.BtnFolderBrowserXML)
        Me.GroupBox1.Controls.Add(Me.chkXML_VBK)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 150)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(741, 65)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Формирование xml-файлов"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 20)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Каталог для xml-файлов"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbPathToXML
        '
        Me.tbPathToXML.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPathToXML.Enabled = False
        Me.tbPathToXML.Location = New System.Drawing.Point(264, 39)
        Me.tbPathToXML.Name = "tbPathToXML"
        Me.tbPathToXML.Size = New System.Drawing.Size(437, 20)
        Me.tbPathToXML.TabIndex = 33
        '
        'BtnFolderBrowserXML
        '
        Me.BtnFolderBrowserXML.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnFolderBrowserXML.Enabled = False
        Me.BtnFolderBrowserXML.Image = My.Resources.Resources.img_Folder_16x16
        Me.BtnFolderBrowserXML.Location = New System.Drawing.Point(709, 38)
        Me.BtnFolderBrowserXML.Name = "BtnFolderBrowserXML"
        Me.BtnFolderBrowserXML.Size = New System.Drawing.Size(26, 22)
        Me.BtnFolderBrowserXML.TabIndex = 34
        '
        'chkXML_VBK
        '
        Me.chkXML_VBK.Checked = True
        Me.chkXML_VBK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkXML_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkXML_VBK.Location = New System.Drawing.Point(8, 16)
        Me.chkXML_VBK.Name = "chkXML_VBK"
        Me.chkXML_VBK.Size = New System.Drawing.Size(186, 20)
        Me.chkXML_VBK.TabIndex = 31
        Me.chkXML_VBK.Text = "Сформировать xml-файл ВБК"
        '
        'pbClosePS
        '
        Me.pbClosePS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pbClosePS.Location = New System.Drawing.Point(0, 668)
        Me.pbClosePS.Name = "pbClosePS"
        Me.pbClosePS.Size = New System.Drawing.Size(780, 23)
        Me.pbClosePS.TabIndex = 39
        '
        'grbPS_OPEN
        '
        Me.grbPS_OPEN.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbPS_OPEN.Controls.Add(Me.gridPS)
        Me.grbPS_OPEN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grbPS_OPEN.Location = New System.Drawing.Point(8, 314)
        Me.grbPS_OPEN.Name = "grbPS_OPEN"
        Me.grbPS_OPEN.Size = New System.Drawing.Size(741, 255)
        Me.grbPS_OPEN.TabIndex = 35
        Me.grbPS_OPEN.TabStop = False
        Me.grbPS_OPEN.Text = "Список контрактов (договоров), состоящих на учёте"
        '
        'gridPS
        '
        Me.gridPS.AllowUserToAddRows = False
        Me.gridPS.AllowUserToChooseRows = True
        Me.gridPS.AllowUserToDeleteRows = False
        Me.gridPS.AllowUserToOrderColumns = True
        Me.gridPS.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.gridPS.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.gridPS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridPS.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridPS.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.gridPS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridPS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RESIDENT_ID, Me.PS_ID, Me.N_PS, Me.D_PS, Me.NAMER, Me.N_KONTR, Me.D_KONTR, Me.KVALK, Me.SUMK, Me.SUM_SALDO_ZADOL, Me.PRIZ_138, Me.INN, Me.D_END})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridPS.DefaultCellStyle = DataGridViewCellStyle3
        Me.gridPS.Legend = Nothing
        Me.gridPS.Location = New System.Drawing.Point(11, 20)
        Me.gridPS.Name = "gridPS"
        Me.gridPS.ReadOnly = True
        Me.gridPS.RowHeadersVisible = False
        Me.gridPS.RowHeadersWidth = 25
        Me.gridPS.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridPS.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.gridPS.RowTemplate.Height = 19
        Me.gridPS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridPS.Size = New System.Drawing.Size(720, 229)
        Me.gridPS.TabIndex = 36
        Me.gridPS.TabStop = False
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle5
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
        Me.RESIDENT_ID.IsPrimaryKey = True
        Me.RESIDENT_ID.Name = "RESIDENT_ID"
        Me.RESIDENT_ID.ReadOnly = True
        Me.RESIDENT_ID.Visible = False
        Me.RESIDENT_ID.Width = 115
        '
        'PS_ID
        '
        Me.PS_ID.AllowUserToSee = False
        Me.PS_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PS_ID.DataPropertyName = "PS_ID"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle6
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.IsPrimaryKey = True
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        Me.PS_ID.Width = 68
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle7
        Me.N_PS.HeaderText = "Уникальный номер контракта (договора)"
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 140
        '
        'D_PS
        '
        Me.D_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_PS.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_PS.DataPropertyName = "D_PS"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "dd.MM.yyyy"
        Me.D_PS.DefaultCellStyle = DataGridViewCellStyle8
        Me.D_PS.HeaderText = "Дата постановки на учёт контракта (договора)"
        Me.D_PS.Name = "D_PS"
        Me.D_PS.ReadOnly = True
        Me.D_PS.Width = 85
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle9
        Me.NAMER.HeaderText = "Клиент Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 200
        '
        'N_KONTR
        '
        Me.N_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_KONTR.DataPropertyName = "N_KONTR"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.N_KONTR.DefaultCellStyle = DataGridViewCellStyle10
        Me.N_KONTR.HeaderText = "Номер контракта (договора)"
        Me.N_KONTR.Name = "N_KONTR"
        Me.N_KONTR.ReadOnly = True
        Me.N_KONTR.Width = 124
        '
        'D_KONTR
        '
        Me.D_KONTR.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_KONTR.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_KONTR.DataPropertyName = "D_KONTR"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "dd.MM.yyyy"
        Me.D_KONTR.DefaultCellStyle = DataGridViewCellStyle11
        Me.D_KONTR.HeaderText = "Дата подписания контракта (договора)"
        Me.D_KONTR.Name = "D_KONTR"
        Me.D_KONTR.ReadOnly = True
        Me.D_KONTR.Width = 183
        '
        'KVALK
        '
        Me.KVALK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KVALK.DataPropertyName = "KVALK"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KVALK.DefaultCellStyle = DataGridViewCellStyle12
        Me.KVALK.HeaderText = "Код валюты цены контракта (договора)"
        Me.KVALK.Name = "KVALK"
        Me.KVALK.ReadOnly = True
        Me.KVALK.Width = 129
        '
        'SUMK
        '
        Me.SUMK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUMK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUMK.DataPropertyName = "SUMK"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N2"
        Me.SUMK.DefaultCellStyle = DataGridViewCellStyle13
        Me.SUMK.HeaderText = "Сумма контракта (договора)"
        Me.SUMK.Name = "SUMK"
        Me.SUMK.ReadOnly = True
        Me.SUMK.Width = 124
        '
        'SUM_SALDO_ZADOL
        '
        Me.SUM_SALDO_ZADOL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_SALDO_ZADOL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_SALDO_ZADOL.DataPropertyName = "SUM_SALDO_ZADOL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N2"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.SUM_SALDO_ZADOL.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUM_SALDO_ZADOL.HeaderText = "Сaльдо расчётов / задолженность по основному долгу"
        Me.SUM_SALDO_ZADOL.Name = "SUM_SALDO_ZADOL"
        Me.SUM_SALDO_ZADOL.ReadOnly = True
        Me.SUM_SALDO_ZADOL.Width = 120
        '
        'PRIZ_138
        '
        Me.PRIZ_138.AllowUserToSee = False
        Me.PRIZ_138.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PRIZ_138.DataPropertyName = "PRIZ_138"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PRIZ_138.DefaultCellStyle = DataGridViewCellStyle15
        Me.PRIZ_138.HeaderText = "PRIZ_138"
        Me.PRIZ_138.Name = "PRIZ_138"
        Me.PRIZ_138.ReadOnly = True
        Me.PRIZ_138.Visible = False
        Me.PRIZ_138.Width = 89
        '
        'INN
        '
        Me.INN.AllowUserToSee = False
        Me.INN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.INN.DataPropertyName = "INN"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.INN.DefaultCellStyle = DataGridViewCellStyle16
        Me.INN.HeaderText = "INN"
        Me.INN.Name = "INN"
        Me.INN.ReadOnly = True
        Me.INN.Visible = False
        Me.INN.Width = 54
        '
        'D_END
        '
        Me.D_END.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END.DataPropertyName = "D_END"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "dd.MM.yyyy"
        Me.D_END.DefaultCellStyle = DataGridViewCellStyle17
        Me.D_END.HeaderText = "Дата завершения исполнения обязательств по контракту (договору)"
        Me.D_END.Name = "D_END"
        Me.D_END.ReadOnly = True
        Me.D_END.Width = 183
        '
        'gbDOC_PRED
        '
        Me.gbDOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDOC_PRED.Controls.Add(Me.tbDATE_DOC_PRED)
        Me.gbDOC_PRED.Controls.Add(Me.cmbTYPE_DOC_PRED)
        Me.gbDOC_PRED.Enabled = False
        Me.gbDOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbDOC_PRED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbDOC_PRED.Location = New System.Drawing.Point(8, 10)
        Me.gbDOC_PRED.Margin = New System.Windows.Forms.Padding(0, 10, 0, 3)
        Me.gbDOC_PRED.Name = "gbDOC_PRED"
        Me.gbDOC_PRED.Size = New System.Drawing.Size(741, 50)
        Me.gbDOC_PRED.TabIndex = 9
        Me.gbDOC_PRED.TabStop = False
        '
        'tbDATE_DOC_PRED
        '
        Me.tbDATE_DOC_PRED.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDATE_DOC_PRED.Location = New System.Drawing.Point(627, 20)
        Me.tbDATE_DOC_PRED.Name = "tbDATE_DOC_PRED"
        Me.tbDATE_DOC_PRED.Size = New System.Drawing.Size(106, 20)
        Me.tbDATE_DOC_PRED.TabIndex = 11
        '
        'cmbTYPE_DOC_PRED
        '
        Me.cmbTYPE_DOC_PRED.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTYPE_DOC_PRED.DisplayMember = "Key"
        Me.cmbTYPE_DOC_PRED.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTYPE_DOC_PRED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbTYPE_DOC_PRED.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbTYPE_DOC_PRED.FormattingEnabled = True
        Me.cmbTYPE_DOC_PRED.Items.AddRange(New Object() {"1 - документы предоставлены резидентом на бумажных носителях", "2 - документы предоставлены резидентом в электронном виде"})
        Me.cmbTYPE_DOC_PRED.Location = New System.Drawing.Point(9, 20)
        Me.cmbTYPE_DOC_PRED.Name = "cmbTYPE_DOC_PRED"
        Me.cmbTYPE_DOC_PRED.Size = New System.Drawing.Size(612, 21)
        Me.cmbTYPE_DOC_PRED.TabIndex = 10
        Me.cmbTYPE_DOC_PRED.ValueMember = "Value"
        '
        'chkUseDOC_PRED
        '
        Me.chkUseDOC_PRED.AutoSize = True
        Me.chkUseDOC_PRED.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.chkUseDOC_PRED.Location = New System.Drawing.Point(19, 9)
        Me.chkUseDOC_PRED.Name = "chkUseDOC_PRED"
        Me.chkUseDOC_PRED.Size = New System.Drawing.Size(514, 17)
        Me.chkUseDOC_PRED.TabIndex = 12
        Me.chkUseDOC_PRED.Text = "Способ и дата представления резидентом документов для снятия с учета контракта (д" & _
    "оговора)"
        Me.chkUseDOC_PRED.UseVisualStyleBackColor = True
        '
        'btnProtokol
        '
        Me.btnProtokol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProtokol.Location = New System.Drawing.Point(10, 638)
        Me.btnProtokol.Name = "btnProtokol"
        Me.btnProtokol.Size = New System.Drawing.Size(139, 23)
        Me.btnProtokol.TabIndex = 40
        Me.btnProtokol.TabStop = False
        Me.btnProtokol.Text = "Просмотреть протокол"
        Me.btnProtokol.Visible = False
        '
        'TabPS_Close
        '
        Me.TabPS_Close.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPS_Close.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabPS_Close.Controls.Add(Me.TabClose)
        Me.TabPS_Close.Controls.Add(Me.TabVBKInfo)
        Me.TabPS_Close.Controls.Add(Me.TabPrint)
        Me.TabPS_Close.Location = New System.Drawing.Point(8, 8)
        Me.TabPS_Close.Name = "TabPS_Close"
        Me.TabPS_Close.SelectedIndex = 0
        Me.TabPS_Close.Size = New System.Drawing.Size(765, 624)
        Me.TabPS_Close.TabIndex = 41
        '
        'TabClose
        '
        Me.TabClose.BackColor = System.Drawing.SystemColors.Control
        Me.TabClose.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabClose.Controls.Add(Me.GbResidents)
        Me.TabClose.Controls.Add(Me.grbPS_OPEN)
        Me.TabClose.Controls.Add(Me.Label48)
        Me.TabClose.Controls.Add(Me.Label2)
        Me.TabClose.Controls.Add(Me.tbD_CLOSE)
        Me.TabClose.Controls.Add(Me.cmbO_CLOSE)
        Me.TabClose.Location = New System.Drawing.Point(4, 25)
        Me.TabClose.Name = "TabClose"
        Me.TabClose.Padding = New System.Windows.Forms.Padding(3)
        Me.TabClose.Size = New System.Drawing.Size(757, 595)
        Me.TabClose.TabIndex = 0
        Me.TabClose.Text = "Снятие с учета"
        Me.TabClose.UseVisualStyleBackColor = True
        '
        'TabVBKInfo
        '
        Me.TabVBKInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabVBKInfo.Controls.Add(Me.gbUpolnomR2)
        Me.TabVBKInfo.Controls.Add(Me.chkUseDOC_PRED)
        Me.TabVBKInfo.Controls.Add(Me.gbUpolnomR1)
        Me.TabVBKInfo.Controls.Add(Me.gbDOC_PRED)
        Me.TabVBKInfo.Controls.Add(Me.GroupBox5)
        Me.TabVBKInfo.Location = New System.Drawing.Point(4, 25)
        Me.TabVBKInfo.Name = "TabVBKInfo"
        Me.TabVBKInfo.Size = New System.Drawing.Size(757, 595)
        Me.TabVBKInfo.TabIndex = 2
        Me.TabVBKInfo.Text = "Информация для ВБК"
        Me.TabVBKInfo.UseVisualStyleBackColor = True
        '
        'gbUpolnomR2
        '
        Me.gbUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUpolnomR2.Controls.Add(Me.cmbFIOUpolnomR2)
        Me.gbUpolnomR2.Controls.Add(Me.tbDatePodpisiR2)
        Me.gbUpolnomR2.Controls.Add(Me.tbDOLUpolnomR2)
        Me.gbUpolnomR2.Controls.Add(Me.Label34)
        Me.gbUpolnomR2.Controls.Add(Me.Label32)
        Me.gbUpolnomR2.Controls.Add(Me.Label31)
        Me.gbUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbUpolnomR2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbUpolnomR2.Location = New System.Drawing.Point(8, 256)
        Me.gbUpolnomR2.Name = "gbUpolnomR2"
        Me.gbUpolnomR2.Size = New System.Drawing.Size(741, 87)
        Me.gbUpolnomR2.TabIndex = 39
        Me.gbUpolnomR2.TabStop = False
        Me.gbUpolnomR2.Text = "Уполномоченное лицо резидента, наделенное правом второй подписи"
        '
        'cmbFIOUpolnomR2
        '
        Me.cmbFIOUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR2.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomR2.MaxLength = 100
        Me.cmbFIOUpolnomR2.Name = "cmbFIOUpolnomR2"
        Me.cmbFIOUpolnomR2.Size = New System.Drawing.Size(621, 21)
        Me.cmbFIOUpolnomR2.TabIndex = 7
        '
        'tbDatePodpisiR2
        '
        Me.tbDatePodpisiR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR2.Location = New System.Drawing.Point(112, 63)
        Me.tbDatePodpisiR2.MaxLength = 10
        Me.tbDatePodpisiR2.Name = "tbDatePodpisiR2"
        Me.tbDatePodpisiR2.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR2.TabIndex = 8
        '
        'tbDOLUpolnomR2
        '
        Me.tbDOLUpolnomR2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR2.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomR2.MaxLength = 100
        Me.tbDOLUpolnomR2.Name = "tbDOLUpolnomR2"
        Me.tbDOLUpolnomR2.Size = New System.Drawing.Size(621, 20)
        Me.tbDOLUpolnomR2.TabIndex = 6
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Silver
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(8, 63)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(96, 20)
        Me.Label34.TabIndex = 4
        Me.Label34.Text = "Дата"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Silver
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(8, 17)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(96, 20)
        Me.Label32.TabIndex = 3
        Me.Label32.Text = "Должность"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Silver
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 40)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 20)
        Me.Label31.TabIndex = 2
        Me.Label31.Text = "Ф.И.О."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbUpolnomR1
        '
        Me.gbUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbUpolnomR1.Controls.Add(Me.tbDOLUpolnomR1)
        Me.gbUpolnomR1.Controls.Add(Me.cmbFIOUpolnomR1)
        Me.gbUpolnomR1.Controls.Add(Me.tbDatePodpisiR1)
        Me.gbUpolnomR1.Controls.Add(Me.Label33)
        Me.gbUpolnomR1.Controls.Add(Me.Label30)
        Me.gbUpolnomR1.Controls.Add(Me.Label29)
        Me.gbUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.gbUpolnomR1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.gbUpolnomR1.Location = New System.Drawing.Point(8, 161)
        Me.gbUpolnomR1.Name = "gbUpolnomR1"
        Me.gbUpolnomR1.Size = New System.Drawing.Size(741, 87)
        Me.gbUpolnomR1.TabIndex = 38
        Me.gbUpolnomR1.TabStop = False
        Me.gbUpolnomR1.Text = "Уполномоченное лицо резидента, наделенное правом первой подписи"
        '
        'cmbFIOUpolnomR1
        '
        Me.cmbFIOUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomR1.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomR1.MaxLength = 100
        Me.cmbFIOUpolnomR1.Name = "cmbFIOUpolnomR1"
        Me.cmbFIOUpolnomR1.Size = New System.Drawing.Size(621, 21)
        Me.cmbFIOUpolnomR1.TabIndex = 4
        '
        'tbDatePodpisiR1
        '
        Me.tbDatePodpisiR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiR1.Location = New System.Drawing.Point(112, 63)
        Me.tbDatePodpisiR1.MaxLength = 10
        Me.tbDatePodpisiR1.Name = "tbDatePodpisiR1"
        Me.tbDatePodpisiR1.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiR1.TabIndex = 5
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Silver
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(8, 63)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 20)
        Me.Label33.TabIndex = 3
        Me.Label33.Text = "Дата"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Silver
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 40)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(96, 20)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Ф.И.О."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(8, 17)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(96, 20)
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
        Me.GroupBox5.Location = New System.Drawing.Point(8, 66)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(741, 87)
        Me.GroupBox5.TabIndex = 37
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Уполномоченное лицо банка"
        '
        'tbDOLUpolnomB
        '
        Me.tbDOLUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomB.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomB.MaxLength = 100
        Me.tbDOLUpolnomB.Name = "tbDOLUpolnomB"
        Me.tbDOLUpolnomB.Size = New System.Drawing.Size(621, 20)
        Me.tbDOLUpolnomB.TabIndex = 0
        '
        'cmbFIOUpolnomB
        '
        Me.cmbFIOUpolnomB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFIOUpolnomB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbFIOUpolnomB.Location = New System.Drawing.Point(112, 40)
        Me.cmbFIOUpolnomB.MaxLength = 100
        Me.cmbFIOUpolnomB.Name = "cmbFIOUpolnomB"
        Me.cmbFIOUpolnomB.Size = New System.Drawing.Size(621, 21)
        Me.cmbFIOUpolnomB.TabIndex = 1
        '
        'tbDatePodpisiB
        '
        Me.tbDatePodpisiB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDatePodpisiB.Location = New System.Drawing.Point(112, 63)
        Me.tbDatePodpisiB.MaxLength = 10
        Me.tbDatePodpisiB.Name = "tbDatePodpisiB"
        Me.tbDatePodpisiB.Size = New System.Drawing.Size(121, 20)
        Me.tbDatePodpisiB.TabIndex = 2
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Silver
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 63)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(96, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "Дата"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Silver
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(96, 20)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Ф.И.О."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Silver
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 20)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Должность"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPrint
        '
        Me.TabPrint.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPrint.Controls.Add(Me.GroupBox2)
        Me.TabPrint.Controls.Add(Me.GroupBox4)
        Me.TabPrint.Controls.Add(Me.GroupBox1)
        Me.TabPrint.Location = New System.Drawing.Point(4, 25)
        Me.TabPrint.Name = "TabPrint"
        Me.TabPrint.Size = New System.Drawing.Size(757, 595)
        Me.TabPrint.TabIndex = 3
        Me.TabPrint.Text = "Печать документов"
        Me.TabPrint.UseVisualStyleBackColor = True
        '
        'tbDOLUpolnomR1
        '
        Me.tbDOLUpolnomR1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDOLUpolnomR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tbDOLUpolnomR1.Location = New System.Drawing.Point(112, 17)
        Me.tbDOLUpolnomR1.MaxLength = 100
        Me.tbDOLUpolnomR1.Name = "tbDOLUpolnomR1"
        Me.tbDOLUpolnomR1.Size = New System.Drawing.Size(621, 20)
        Me.tbDOLUpolnomR1.TabIndex = 3
        '
        'FrmCloseAllPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(780, 691)
        Me.Controls.Add(Me.TabPS_Close)
        Me.Controls.Add(Me.btnProtokol)
        Me.Controls.Add(Me.pbClosePS)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.BtnExit)
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(700, 630)
        Me.Name = "FrmCloseAllPS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Массовое снятие с учета контрактов (договоров)"
        Me.GbResidents.ResumeLayout(False)
        Me.GbResidents.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudCopies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grbPS_OPEN.ResumeLayout(False)
        CType(Me.gridPS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbDOC_PRED.ResumeLayout(False)
        Me.gbDOC_PRED.PerformLayout()
        Me.TabPS_Close.ResumeLayout(False)
        Me.TabClose.ResumeLayout(False)
        Me.TabClose.PerformLayout()
        Me.TabVBKInfo.ResumeLayout(False)
        Me.TabVBKInfo.PerformLayout()
        Me.gbUpolnomR2.ResumeLayout(False)
        Me.gbUpolnomR2.PerformLayout()
        Me.gbUpolnomR1.ResumeLayout(False)
        Me.gbUpolnomR1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPrint.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
