<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmWARN_173_19_1
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmWARN_173_19_1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnFindG = New System.Windows.Forms.Button()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chk173_1_3_PROC = New System.Windows.Forms.CheckBox()
        Me.chk173_1_3_OSN = New System.Windows.Forms.CheckBox()
        Me.chk173_1_2 = New System.Windows.Forms.CheckBox()
        Me.chk173_1_1 = New System.Windows.Forms.CheckBox()
        Me.btnFindPS = New System.Windows.Forms.Button()
        Me.lbPS = New System.Windows.Forms.Label()
        Me.cmbPS = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFindResident = New System.Windows.Forms.Button()
        Me.cmbResidents = New System.Windows.Forms.ComboBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.chkPR_END_SAN_PERIOD = New System.Windows.Forms.CheckBox()
        Me.rbDAYS_BEFORE_D_OZHID = New System.Windows.Forms.RadioButton()
        Me.rbDays = New System.Windows.Forms.RadioButton()
        Me.chkPR_NOT_SHOW_IV_VBK = New System.Windows.Forms.CheckBox()
        Me.mskDAYS_BEFORE_D_OZHID = New System.Windows.Forms.MaskedTextBox()
        Me.mskDays_PO = New System.Windows.Forms.MaskedTextBox()
        Me.mskDays_S = New System.Windows.Forms.MaskedTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.grid = New BCCAS.Data.GridView()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.btnUK_REPORT = New System.Windows.Forms.Button()
        Me.NAMER = New BCCAS.Data.GridViewTextBoxColumn()
        Me.N_PS = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PUNKT = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_OZHID_WORK = New BCCAS.Data.GridViewTextBoxColumn()
        Me.KOD_VAL = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_OZHID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_IN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VOZV = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_ISPOLNEN = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VIOLATION = New BCCAS.Data.GridViewTextBoxColumn()
        Me.SUM_VIOLATION_A = New BCCAS.Data.GridViewTextBoxColumn()
        Me.D_END_SAN_PERIOD = New BCCAS.Data.GridViewTextBoxColumn()
        Me.DAYS_BEFORE = New BCCAS.Data.GridViewTextBoxColumn()
        Me.RESIDENT_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.PS_ID = New BCCAS.Data.GridViewTextBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnFindG)
        Me.GroupBox1.Controls.Add(Me.cmbGroups)
        Me.GroupBox1.Controls.Add(Me.Label29)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btnFindPS)
        Me.GroupBox1.Controls.Add(Me.lbPS)
        Me.GroupBox1.Controls.Add(Me.cmbPS)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnFindResident)
        Me.GroupBox1.Controls.Add(Me.cmbResidents)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(743, 172)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Условия отбора"
        '
        'btnFindG
        '
        Me.btnFindG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindG.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindG.Location = New System.Drawing.Point(709, 15)
        Me.btnFindG.Name = "btnFindG"
        Me.btnFindG.Size = New System.Drawing.Size(26, 23)
        Me.btnFindG.TabIndex = 0
        Me.btnFindG.TabStop = False
        '
        'cmbGroups
        '
        Me.cmbGroups.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.Location = New System.Drawing.Point(180, 16)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(523, 21)
        Me.cmbGroups.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Silver
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(5, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(169, 21)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "Группа Клиентов Банка"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chk173_1_3_PROC)
        Me.GroupBox2.Controls.Add(Me.chk173_1_3_OSN)
        Me.GroupBox2.Controls.Add(Me.chk173_1_2)
        Me.GroupBox2.Controls.Add(Me.chk173_1_1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 94)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(729, 69)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'chk173_1_3_PROC
        '
        Me.chk173_1_3_PROC.Checked = True
        Me.chk173_1_3_PROC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk173_1_3_PROC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_1_3_PROC.Location = New System.Drawing.Point(358, 40)
        Me.chk173_1_3_PROC.Name = "chk173_1_3_PROC"
        Me.chk173_1_3_PROC.Size = New System.Drawing.Size(370, 24)
        Me.chk173_1_3_PROC.TabIndex = 10
        Me.chk173_1_3_PROC.Text = "173-ФЗ статья 19 часть 1 пункт 3 (процентные платежи)"
        '
        'chk173_1_3_OSN
        '
        Me.chk173_1_3_OSN.Checked = True
        Me.chk173_1_3_OSN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk173_1_3_OSN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_1_3_OSN.Location = New System.Drawing.Point(358, 14)
        Me.chk173_1_3_OSN.Name = "chk173_1_3_OSN"
        Me.chk173_1_3_OSN.Size = New System.Drawing.Size(364, 24)
        Me.chk173_1_3_OSN.TabIndex = 9
        Me.chk173_1_3_OSN.Text = "173-ФЗ статья 19 часть 1 пункт 3 (основной долг)"
        '
        'chk173_1_2
        '
        Me.chk173_1_2.Checked = True
        Me.chk173_1_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk173_1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_1_2.Location = New System.Drawing.Point(8, 40)
        Me.chk173_1_2.Name = "chk173_1_2"
        Me.chk173_1_2.Size = New System.Drawing.Size(234, 24)
        Me.chk173_1_2.TabIndex = 8
        Me.chk173_1_2.Text = "173-ФЗ статья 19 часть 1 пункт 2  "
        '
        'chk173_1_1
        '
        Me.chk173_1_1.Checked = True
        Me.chk173_1_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk173_1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk173_1_1.Location = New System.Drawing.Point(8, 14)
        Me.chk173_1_1.Name = "chk173_1_1"
        Me.chk173_1_1.Size = New System.Drawing.Size(353, 24)
        Me.chk173_1_1.TabIndex = 7
        Me.chk173_1_1.Text = "173-ФЗ статья 19 часть 1 пункт 1 и статья 24 часть 4"
        '
        'btnFindPS
        '
        Me.btnFindPS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindPS.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindPS.Location = New System.Drawing.Point(709, 71)
        Me.btnFindPS.Name = "btnFindPS"
        Me.btnFindPS.Size = New System.Drawing.Size(26, 23)
        Me.btnFindPS.TabIndex = 5
        Me.btnFindPS.TabStop = False
        '
        'lbPS
        '
        Me.lbPS.BackColor = System.Drawing.Color.Silver
        Me.lbPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lbPS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbPS.Location = New System.Drawing.Point(6, 72)
        Me.lbPS.Name = "lbPS"
        Me.lbPS.Size = New System.Drawing.Size(169, 21)
        Me.lbPS.TabIndex = 10
        Me.lbPS.Text = "Номер УК"
        Me.lbPS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbPS
        '
        Me.cmbPS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbPS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPS.Location = New System.Drawing.Point(180, 72)
        Me.cmbPS.Name = "cmbPS"
        Me.cmbPS.Size = New System.Drawing.Size(523, 21)
        Me.cmbPS.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(169, 21)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Клиент Банка"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnFindResident
        '
        Me.btnFindResident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindResident.Image = My.Resources.Resources.img_Find_16x16
        Me.btnFindResident.Location = New System.Drawing.Point(709, 43)
        Me.btnFindResident.Name = "btnFindResident"
        Me.btnFindResident.Size = New System.Drawing.Size(26, 23)
        Me.btnFindResident.TabIndex = 2
        Me.btnFindResident.TabStop = False
        '
        'cmbResidents
        '
        Me.cmbResidents.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbResidents.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResidents.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.cmbResidents.Location = New System.Drawing.Point(180, 44)
        Me.cmbResidents.Name = "cmbResidents"
        Me.cmbResidents.Size = New System.Drawing.Size(523, 21)
        Me.cmbResidents.TabIndex = 1
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(7, 635)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(186, 23)
        Me.btnPrint.TabIndex = 24
        Me.btnPrint.Text = "Показать отчет"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnClose.Location = New System.Drawing.Point(659, 635)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(93, 23)
        Me.btnClose.TabIndex = 26
        Me.btnClose.Text = "Закрыть"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.chkPR_END_SAN_PERIOD)
        Me.GroupBox4.Controls.Add(Me.rbDAYS_BEFORE_D_OZHID)
        Me.GroupBox4.Controls.Add(Me.rbDays)
        Me.GroupBox4.Controls.Add(Me.chkPR_NOT_SHOW_IV_VBK)
        Me.GroupBox4.Controls.Add(Me.mskDAYS_BEFORE_D_OZHID)
        Me.GroupBox4.Controls.Add(Me.mskDays_PO)
        Me.GroupBox4.Controls.Add(Me.mskDays_S)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 184)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(743, 142)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Дополнительные  условия  отбора"
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.Silver
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(6, 93)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(729, 19)
        Me.Label40.TabIndex = 128
        Me.Label40.Text = "(*) Предполагаемая дата выявления нарушения рассчитывается как 34 рабочих дня после месяца ожидаемого срока"
        '
        'chkPR_END_SAN_PERIOD
        '
        Me.chkPR_END_SAN_PERIOD.BackColor = System.Drawing.Color.Silver
        Me.chkPR_END_SAN_PERIOD.Enabled = False
        Me.chkPR_END_SAN_PERIOD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPR_END_SAN_PERIOD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_END_SAN_PERIOD.Location = New System.Drawing.Point(6, 76)
        Me.chkPR_END_SAN_PERIOD.Name = "chkPR_END_SAN_PERIOD"
        Me.chkPR_END_SAN_PERIOD.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPR_END_SAN_PERIOD.Size = New System.Drawing.Size(729, 20)
        Me.chkPR_END_SAN_PERIOD.TabIndex = 17
        Me.chkPR_END_SAN_PERIOD.Text = "Не показывать нарушения, по которым предполагаемая дата выявления нарушения* уже наступила"
        Me.chkPR_END_SAN_PERIOD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPR_END_SAN_PERIOD.UseVisualStyleBackColor = False
        '
        'rbDAYS_BEFORE_D_OZHID
        '
        Me.rbDAYS_BEFORE_D_OZHID.AutoSize = True
        Me.rbDAYS_BEFORE_D_OZHID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDAYS_BEFORE_D_OZHID.Location = New System.Drawing.Point(8, 40)
        Me.rbDAYS_BEFORE_D_OZHID.Name = "rbDAYS_BEFORE_D_OZHID"
        Me.rbDAYS_BEFORE_D_OZHID.Size = New System.Drawing.Size(384, 30)
        Me.rbDAYS_BEFORE_D_OZHID.TabIndex = 15
        Me.rbDAYS_BEFORE_D_OZHID.Text = "Осталось дней до наступления ожидаемого срока не более" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(если 0, то ожидаемый срок уже наступил)"
        Me.rbDAYS_BEFORE_D_OZHID.UseVisualStyleBackColor = True
        '
        'rbDays
        '
        Me.rbDays.AutoSize = True
        Me.rbDays.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbDays.Location = New System.Drawing.Point(8, 21)
        Me.rbDays.Name = "rbDays"
        Me.rbDays.Size = New System.Drawing.Size(434, 17)
        Me.rbDays.TabIndex = 12
        Me.rbDays.Text = "Количество дней до предполагаемой даты выявления нарушения от"
        Me.rbDays.UseVisualStyleBackColor = True
        '
        'chkPR_NOT_SHOW_IV_VBK
        '
        Me.chkPR_NOT_SHOW_IV_VBK.BackColor = System.Drawing.Color.Silver
        Me.chkPR_NOT_SHOW_IV_VBK.Checked = True
        Me.chkPR_NOT_SHOW_IV_VBK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPR_NOT_SHOW_IV_VBK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkPR_NOT_SHOW_IV_VBK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPR_NOT_SHOW_IV_VBK.Location = New System.Drawing.Point(6, 115)
        Me.chkPR_NOT_SHOW_IV_VBK.Name = "chkPR_NOT_SHOW_IV_VBK"
        Me.chkPR_NOT_SHOW_IV_VBK.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkPR_NOT_SHOW_IV_VBK.Size = New System.Drawing.Size(472, 20)
        Me.chkPR_NOT_SHOW_IV_VBK.TabIndex = 18
        Me.chkPR_NOT_SHOW_IV_VBK.Text = "Не показывать нарушения, зафиксированные в разделах IV и V ВБК"
        Me.chkPR_NOT_SHOW_IV_VBK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPR_NOT_SHOW_IV_VBK.UseVisualStyleBackColor = False
        '
        'mskDAYS_BEFORE_D_OZHID
        '
        Me.mskDAYS_BEFORE_D_OZHID.Location = New System.Drawing.Point(465, 49)
        Me.mskDAYS_BEFORE_D_OZHID.Mask = "000"
        Me.mskDAYS_BEFORE_D_OZHID.Name = "mskDAYS_BEFORE_D_OZHID"
        Me.mskDAYS_BEFORE_D_OZHID.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.mskDAYS_BEFORE_D_OZHID.Size = New System.Drawing.Size(59, 20)
        Me.mskDAYS_BEFORE_D_OZHID.TabIndex = 16
        Me.mskDAYS_BEFORE_D_OZHID.Text = "0"
        Me.mskDAYS_BEFORE_D_OZHID.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDays_PO
        '
        Me.mskDays_PO.HidePromptOnLeave = True
        Me.mskDays_PO.Location = New System.Drawing.Point(567, 20)
        Me.mskDays_PO.Mask = "000"
        Me.mskDays_PO.Name = "mskDays_PO"
        Me.mskDays_PO.Size = New System.Drawing.Size(59, 20)
        Me.mskDays_PO.TabIndex = 14
        '
        'mskDays_S
        '
        Me.mskDays_S.HidePromptOnLeave = True
        Me.mskDays_S.Location = New System.Drawing.Point(465, 20)
        Me.mskDays_S.Mask = "000"
        Me.mskDays_S.Name = "mskDays_S"
        Me.mskDays_S.Size = New System.Drawing.Size(59, 20)
        Me.mskDays_S.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Silver
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(530, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "до"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(7, 334)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(186, 23)
        Me.btnClear.TabIndex = 19
        Me.btnClear.Text = "Очистить условия отбора"
        '
        'grid
        '
        Me.grid.AllowUserToAddRows = False
        Me.grid.AllowUserToDeleteRows = False
        Me.grid.AllowUserToOrderColumns = True
        Me.grid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.LightGray
        Me.grid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grid.BackgroundColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NAMER, Me.N_PS, Me.PUNKT, Me.D_OZHID, Me.D_OZHID_WORK, Me.KOD_VAL, Me.SUM_OZHID, Me.SUM_IN, Me.SUM_VOZV, Me.SUM_ISPOLNEN, Me.SUM_VIOLATION, Me.SUM_VIOLATION_A, Me.D_END_SAN_PERIOD, Me.DAYS_BEFORE, Me.RESIDENT_ID, Me.PS_ID})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid.DefaultCellStyle = DataGridViewCellStyle3
        Me.grid.Legend = Nothing
        Me.grid.Location = New System.Drawing.Point(8, 363)
        Me.grid.Name = "grid"
        Me.grid.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grid.RowHeadersVisible = False
        Me.grid.RowHeadersWidth = 45
        Me.grid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grid.RowTemplate.Height = 19
        Me.grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid.Size = New System.Drawing.Size(743, 262)
        Me.grid.TabIndex = 23
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.Location = New System.Drawing.Point(578, 334)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(174, 23)
        Me.btnFilter.TabIndex = 20
        Me.btnFilter.Text = "Применить условия отбора"
        '
        'btnDetails
        '
        Me.btnDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDetails.Enabled = False
        Me.btnDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnDetails.Location = New System.Drawing.Point(199, 635)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(233, 23)
        Me.btnDetails.TabIndex = 25
        Me.btnDetails.Text = "Показать детализацию текущей записи"
        '
        'btnExcel
        '
        Me.btnExcel.Enabled = False
        Me.btnExcel.Image = My.Resources.Resources.img_FileXLS_16x16
        Me.btnExcel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcel.Location = New System.Drawing.Point(199, 334)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(189, 23)
        Me.btnExcel.TabIndex = 27
        Me.btnExcel.Text = "Сформировать файл MS Excel"
        Me.btnExcel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'btnUK_REPORT
        '
        Me.btnUK_REPORT.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUK_REPORT.Enabled = False
        Me.btnUK_REPORT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.btnUK_REPORT.Location = New System.Drawing.Point(438, 635)
        Me.btnUK_REPORT.Name = "btnUK_REPORT"
        Me.btnUK_REPORT.Size = New System.Drawing.Size(196, 23)
        Me.btnUK_REPORT.TabIndex = 28
        Me.btnUK_REPORT.Text = "Основная информация по УК"
        '
        'NAMER
        '
        Me.NAMER.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NAMER.DataPropertyName = "NAMER"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.NAMER.DefaultCellStyle = DataGridViewCellStyle6
        Me.NAMER.HeaderText = "Наименование Клиента Банка"
        Me.NAMER.Name = "NAMER"
        Me.NAMER.ReadOnly = True
        Me.NAMER.Width = 161
        '
        'N_PS
        '
        Me.N_PS.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.N_PS.DataPropertyName = "N_PS"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.N_PS.DefaultCellStyle = DataGridViewCellStyle7
        Me.N_PS.HeaderText = "Номер УК "
        Me.N_PS.Name = "N_PS"
        Me.N_PS.ReadOnly = True
        Me.N_PS.Width = 85
        '
        'PUNKT
        '
        Me.PUNKT.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PUNKT.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PUNKT.DataPropertyName = "PUNKT"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.PUNKT.DefaultCellStyle = DataGridViewCellStyle8
        Me.PUNKT.FillWeight = 50.0!
        Me.PUNKT.HeaderText = "Нормативный акт, номер статьи, часть статьи, номер пункта"
        Me.PUNKT.Name = "PUNKT"
        Me.PUNKT.ReadOnly = True
        Me.PUNKT.Width = 114
        '
        'D_OZHID
        '
        Me.D_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.D_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OZHID.DataPropertyName = "D_OZHID"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.Format = "dd.MM.yyyy"
        Me.D_OZHID.DefaultCellStyle = DataGridViewCellStyle9
        Me.D_OZHID.HeaderText = "Ожидаемый срок"
        Me.D_OZHID.Name = "D_OZHID"
        Me.D_OZHID.ReadOnly = True
        Me.D_OZHID.Width = 123
        '
        'D_OZHID_WORK
        '
        Me.D_OZHID_WORK.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_OZHID_WORK.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_OZHID_WORK.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_OZHID_WORK.DataPropertyName = "D_OZHID_WORK"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "dd.MM.yyyy"
        Me.D_OZHID_WORK.DefaultCellStyle = DataGridViewCellStyle10
        Me.D_OZHID_WORK.HeaderText = "Средующий рабочий день после даты истечения ожидаемого срока"
        Me.D_OZHID_WORK.Name = "D_OZHID_WORK"
        Me.D_OZHID_WORK.ReadOnly = True
        Me.D_OZHID_WORK.Width = 206
        '
        'KOD_VAL
        '
        Me.KOD_VAL.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.KOD_VAL.DataPropertyName = "KOD_VAL"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.KOD_VAL.DefaultCellStyle = DataGridViewCellStyle11
        Me.KOD_VAL.HeaderText = "Код валюты контракта (кредитного договора)"
        Me.KOD_VAL.Name = "KOD_VAL"
        Me.KOD_VAL.ReadOnly = True
        Me.KOD_VAL.Width = 98
        '
        'SUM_OZHID
        '
        Me.SUM_OZHID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_OZHID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_OZHID.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_OZHID.DataPropertyName = "SUM_OZHID"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        Me.SUM_OZHID.DefaultCellStyle = DataGridViewCellStyle12
        Me.SUM_OZHID.HeaderText = "Ожидаемая сумма"
        Me.SUM_OZHID.Name = "SUM_OZHID"
        Me.SUM_OZHID.ReadOnly = True
        Me.SUM_OZHID.Width = 131
        '
        'SUM_IN
        '
        Me.SUM_IN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.SUM_IN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_IN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_IN.DataPropertyName = "SUM_IN"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle13.Format = "N2"
        Me.SUM_IN.DefaultCellStyle = DataGridViewCellStyle13
        Me.SUM_IN.HeaderText = "Зачислено в счёт ожидаемой суммы"
        Me.SUM_IN.Name = "SUM_IN"
        Me.SUM_IN.ReadOnly = True
        Me.SUM_IN.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SUM_IN.Width = 258
        '
        'SUM_VOZV
        '
        Me.SUM_VOZV.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.SUM_VOZV.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_VOZV.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_VOZV.DataPropertyName = "SUM_VOZV"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle14.Format = "N2"
        Me.SUM_VOZV.DefaultCellStyle = DataGridViewCellStyle14
        Me.SUM_VOZV.HeaderText = "Возврат излишне полученных сумм"
        Me.SUM_VOZV.Name = "SUM_VOZV"
        Me.SUM_VOZV.ReadOnly = True
        Me.SUM_VOZV.Width = 194
        '
        'SUM_ISPOLNEN
        '
        Me.SUM_ISPOLNEN.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.SUM_ISPOLNEN.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_ISPOLNEN.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_ISPOLNEN.DataPropertyName = "SUM_ISPOLNEN"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle15.Format = "N2"
        Me.SUM_ISPOLNEN.DefaultCellStyle = DataGridViewCellStyle15
        Me.SUM_ISPOLNEN.HeaderText = "Сумма обязательств, исполненных иным способом"
        Me.SUM_ISPOLNEN.Name = "SUM_ISPOLNEN"
        Me.SUM_ISPOLNEN.ReadOnly = True
        Me.SUM_ISPOLNEN.Width = 198
        '
        'SUM_VIOLATION
        '
        Me.SUM_VIOLATION.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_VIOLATION.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_VIOLATION.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Number
        Me.SUM_VIOLATION.DataPropertyName = "SUM_VIOLATION"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N2"
        Me.SUM_VIOLATION.DefaultCellStyle = DataGridViewCellStyle16
        Me.SUM_VIOLATION.HeaderText = "Сумма недопоступления"
        Me.SUM_VIOLATION.Name = "SUM_VIOLATION"
        Me.SUM_VIOLATION.ReadOnly = True
        Me.SUM_VIOLATION.Width = 162
        '
        'SUM_VIOLATION_A
        '
        Me.SUM_VIOLATION_A.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.SUM_VIOLATION_A.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SUM_VIOLATION_A.DataPropertyName = "SUM_VIOLATION_A"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.SUM_VIOLATION_A.DefaultCellStyle = DataGridViewCellStyle17
        Me.SUM_VIOLATION_A.HeaderText = "Предполагаемая сумма нарушения"
        Me.SUM_VIOLATION_A.Name = "SUM_VIOLATION_A"
        Me.SUM_VIOLATION_A.ReadOnly = True
        Me.SUM_VIOLATION_A.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'D_END_SAN_PERIOD
        '
        Me.D_END_SAN_PERIOD.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.D_END_SAN_PERIOD.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.D_END_SAN_PERIOD.ContentStyle = BCCAS.Data.GridViewTextBoxColumn.StyleFormat.Date
        Me.D_END_SAN_PERIOD.DataPropertyName = "D_END_SAN_PERIOD"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd.MM.yyyy"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.D_END_SAN_PERIOD.DefaultCellStyle = DataGridViewCellStyle18
        Me.D_END_SAN_PERIOD.HeaderText = "Предполагаемая дата выявления нарушения"
        Me.D_END_SAN_PERIOD.Name = "D_END_SAN_PERIOD"
        Me.D_END_SAN_PERIOD.ReadOnly = True
        Me.D_END_SAN_PERIOD.Width = 153
        '
        'DAYS_BEFORE
        '
        Me.DAYS_BEFORE.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DAYS_BEFORE.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.DAYS_BEFORE.DataPropertyName = "DAYS_BEFORE"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DAYS_BEFORE.DefaultCellStyle = DataGridViewCellStyle19
        Me.DAYS_BEFORE.HeaderText = "Кол-во дней до предполагаемой даты выявления нарушений"
        Me.DAYS_BEFORE.Name = "DAYS_BEFORE"
        Me.DAYS_BEFORE.ReadOnly = True
        Me.DAYS_BEFORE.Width = 208
        '
        'RESIDENT_ID
        '
        Me.RESIDENT_ID.AllowUserToSee = False
        Me.RESIDENT_ID.ContentAligment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.ContentSpaceChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RESIDENT_ID.DataPropertyName = "RESIDENT_ID"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.RESIDENT_ID.DefaultCellStyle = DataGridViewCellStyle20
        Me.RESIDENT_ID.HeaderText = "RESIDENT_ID"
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
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.PS_ID.DefaultCellStyle = DataGridViewCellStyle21
        Me.PS_ID.HeaderText = "PS_ID"
        Me.PS_ID.Name = "PS_ID"
        Me.PS_ID.ReadOnly = True
        Me.PS_ID.Visible = False
        Me.PS_ID.Width = 68
        '
        'FrmWARN_173_19_1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(755, 662)
        Me.Controls.Add(Me.btnUK_REPORT)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.grid)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmWARN_173_19_1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "FrmWARN_173_19_1"
        Me.Text = "Предупреждение нарушений - Федеральный закон № 173-ФЗ статья 19 часть 1 и статья 24 часть 4"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFindResident As System.Windows.Forms.Button
    Friend WithEvents cmbResidents As System.Windows.Forms.ComboBox
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chk173_1_1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk173_1_2 As System.Windows.Forms.CheckBox
    Friend WithEvents mskDays_PO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskDays_S As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents mskDAYS_BEFORE_D_OZHID As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkPR_NOT_SHOW_IV_VBK As System.Windows.Forms.CheckBox
    Friend WithEvents btnFindPS As System.Windows.Forms.Button
    Friend WithEvents rbDAYS_BEFORE_D_OZHID As System.Windows.Forms.RadioButton
    Friend WithEvents rbDays As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbPS As System.Windows.Forms.Label
    Friend WithEvents grid As BCCAS.Data.GridView
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents chkPR_END_SAN_PERIOD As System.Windows.Forms.CheckBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents btnFindG As System.Windows.Forms.Button
    Friend WithEvents chk173_1_3_PROC As System.Windows.Forms.CheckBox
    Friend WithEvents chk173_1_3_OSN As System.Windows.Forms.CheckBox
    Friend WithEvents btnExcel As System.Windows.Forms.Button
    Friend WithEvents btnUK_REPORT As System.Windows.Forms.Button
    Friend WithEvents NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PUNKT As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_OZHID_WORK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KOD_VAL As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_OZHID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_IN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_VOZV As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_ISPOLNEN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_VIOLATION As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SUM_VIOLATION_A As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents D_END_SAN_PERIOD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DAYS_BEFORE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents cmbPS As System.Windows.Forms.ComboBox
End Class
