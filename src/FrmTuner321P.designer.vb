<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTuner321P
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTuner321P))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.BtnExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_UNDER_CONTROL_12 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10 = New System.Windows.Forms.CheckBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_PARTNER_OFFSHORE_9 = New System.Windows.Forms.CheckBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_CLIENT_OFFSHORE_8 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_13020_12060_7 = New System.Windows.Forms.CheckBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_3_MONTH_4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbCount_CHECK_11030_11050_11060_6 = New System.Windows.Forms.TextBox()
        Me.chkCHECK_11030_11050_11060_6 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5 = New System.Windows.Forms.TextBox()
        Me.chkCHECK_11030_11050_11060_PERMANENT_5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbNameValw_SUM = New System.Windows.Forms.TextBox()
        Me.cmbVALW_CHECK_LIMIT_SUM = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbSUM_CHECK_LIMIT_SUM = New System.Windows.Forms.TextBox()
        Me.chkCHECK_LIMIT_SUM_3 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_NO_EQ_KODS_1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.tbNameValw = New System.Windows.Forms.TextBox()
        Me.cmbVALW_CHECK_LIMIT_SUM_PS = New System.Windows.Forms.ComboBox()
        Me.tbSUM_CHECK_LIMIT_SUM_PS = New System.Windows.Forms.TextBox()
        Me.chkCHECK_LIMIT_SUM_PS_2 = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.chkCHECK_TERROR_11 = New System.Windows.Forms.CheckBox()
        Me.btnTunerKODOP_321P = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(12, 500)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(93, 23)
        Me.btnSave.TabIndex = 35
        Me.btnSave.Text = "Сохранить"
        '
        'BtnExit
        '
        Me.BtnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnExit.Location = New System.Drawing.Point(512, 500)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 23)
        Me.BtnExit.TabIndex = 37
        Me.BtnExit.Text = "Выход"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox13)
        Me.GroupBox1.Controls.Add(Me.GroupBox11)
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.GroupBox9)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox8)
        Me.GroupBox1.Controls.Add(Me.GroupBox6)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox7)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(576, 916)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.chkCHECK_UNDER_CONTROL_12)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox13.Location = New System.Drawing.Point(8, 844)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(560, 44)
        Me.GroupBox13.TabIndex = 29
        Me.GroupBox13.TabStop = False
        '
        'chkCHECK_UNDER_CONTROL_12
        '
        Me.chkCHECK_UNDER_CONTROL_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_UNDER_CONTROL_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_UNDER_CONTROL_12.Location = New System.Drawing.Point(8, 13)
        Me.chkCHECK_UNDER_CONTROL_12.Name = "chkCHECK_UNDER_CONTROL_12"
        Me.chkCHECK_UNDER_CONTROL_12.Size = New System.Drawing.Size(537, 25)
        Me.chkCHECK_UNDER_CONTROL_12.TabIndex = 30
        Me.chkCHECK_UNDER_CONTROL_12.Text = "Платежи, осуществленные по Контракту (Договору), находящемуся под особым контролем"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.chkCHECK_PARTNER_BANK_OFFSHORE_10)
        Me.GroupBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox11.Location = New System.Drawing.Point(8, 744)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(560, 44)
        Me.GroupBox11.TabIndex = 25
        Me.GroupBox11.TabStop = False
        '
        'chkCHECK_PARTNER_BANK_OFFSHORE_10
        '
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.Location = New System.Drawing.Point(8, 14)
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.Name = "chkCHECK_PARTNER_BANK_OFFSHORE_10"
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.Size = New System.Drawing.Size(512, 25)
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.TabIndex = 26
        Me.chkCHECK_PARTNER_BANK_OFFSHORE_10.Text = "Банк Иностранного контрагента зарегистрирован в офшорной зоне"
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.chkCHECK_PARTNER_OFFSHORE_9)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox10.Location = New System.Drawing.Point(8, 696)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(560, 44)
        Me.GroupBox10.TabIndex = 24
        Me.GroupBox10.TabStop = False
        '
        'chkCHECK_PARTNER_OFFSHORE_9
        '
        Me.chkCHECK_PARTNER_OFFSHORE_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_PARTNER_OFFSHORE_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_PARTNER_OFFSHORE_9.Location = New System.Drawing.Point(8, 16)
        Me.chkCHECK_PARTNER_OFFSHORE_9.Name = "chkCHECK_PARTNER_OFFSHORE_9"
        Me.chkCHECK_PARTNER_OFFSHORE_9.Size = New System.Drawing.Size(512, 25)
        Me.chkCHECK_PARTNER_OFFSHORE_9.TabIndex = 21
        Me.chkCHECK_PARTNER_OFFSHORE_9.Text = "Иностранный контрагент зарегистрирован или проживает в офшорной зоне"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.chkCHECK_CLIENT_OFFSHORE_8)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox9.Location = New System.Drawing.Point(8, 648)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(560, 44)
        Me.GroupBox9.TabIndex = 23
        Me.GroupBox9.TabStop = False
        '
        'chkCHECK_CLIENT_OFFSHORE_8
        '
        Me.chkCHECK_CLIENT_OFFSHORE_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_CLIENT_OFFSHORE_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_CLIENT_OFFSHORE_8.Location = New System.Drawing.Point(8, 16)
        Me.chkCHECK_CLIENT_OFFSHORE_8.Name = "chkCHECK_CLIENT_OFFSHORE_8"
        Me.chkCHECK_CLIENT_OFFSHORE_8.Size = New System.Drawing.Size(512, 25)
        Me.chkCHECK_CLIENT_OFFSHORE_8.TabIndex = 21
        Me.chkCHECK_CLIENT_OFFSHORE_8.Text = "Клиент банка зарегистрирован или проживает в офшорной зоне"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(562, 27)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Выявлять операции и рекомендовать их для включения в ОЭС по 321-П:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.chkCHECK_13020_12060_7)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 576)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(560, 68)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        '
        'chkCHECK_13020_12060_7
        '
        Me.chkCHECK_13020_12060_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_13020_12060_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_13020_12060_7.Location = New System.Drawing.Point(8, 8)
        Me.chkCHECK_13020_12060_7.Name = "chkCHECK_13020_12060_7"
        Me.chkCHECK_13020_12060_7.Size = New System.Drawing.Size(546, 56)
        Me.chkCHECK_13020_12060_7.TabIndex = 21
        Me.chkCHECK_13020_12060_7.Text = resources.GetString("chkCHECK_13020_12060_7.Text")
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.chkCHECK_3_MONTH_4)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox8.Location = New System.Drawing.Point(8, 312)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(560, 56)
        Me.GroupBox8.TabIndex = 9
        Me.GroupBox8.TabStop = False
        '
        'chkCHECK_3_MONTH_4
        '
        Me.chkCHECK_3_MONTH_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_3_MONTH_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_3_MONTH_4.Location = New System.Drawing.Point(8, 9)
        Me.chkCHECK_3_MONTH_4.Name = "chkCHECK_3_MONTH_4"
        Me.chkCHECK_3_MONTH_4.Size = New System.Drawing.Size(537, 40)
        Me.chkCHECK_3_MONTH_4.TabIndex = 10
        Me.chkCHECK_3_MONTH_4.Text = "Плательщиком денежных средств в пользу нерезидента является организация, со дня  государственной регистрации которой  прошло менее 3 (трёх) месяцев"
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.tbCount_CHECK_11030_11050_11060_6)
        Me.GroupBox6.Controls.Add(Me.chkCHECK_11030_11050_11060_6)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(8, 476)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(560, 96)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(164, 20)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Количество дней"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCount_CHECK_11030_11050_11060_6
        '
        Me.tbCount_CHECK_11030_11050_11060_6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCount_CHECK_11030_11050_11060_6.Location = New System.Drawing.Point(196, 68)
        Me.tbCount_CHECK_11030_11050_11060_6.MaxLength = 20
        Me.tbCount_CHECK_11030_11050_11060_6.Name = "tbCount_CHECK_11030_11050_11060_6"
        Me.tbCount_CHECK_11030_11050_11060_6.Size = New System.Drawing.Size(358, 20)
        Me.tbCount_CHECK_11030_11050_11060_6.TabIndex = 22
        '
        'chkCHECK_11030_11050_11060_6
        '
        Me.chkCHECK_11030_11050_11060_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_11030_11050_11060_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_11030_11050_11060_6.Location = New System.Drawing.Point(8, 12)
        Me.chkCHECK_11030_11050_11060_6.Name = "chkCHECK_11030_11050_11060_6"
        Me.chkCHECK_11030_11050_11060_6.Size = New System.Drawing.Size(546, 52)
        Me.chkCHECK_11030_11050_11060_6.TabIndex = 16
        Me.chkCHECK_11030_11050_11060_6.Text = resources.GetString("chkCHECK_11030_11050_11060_6.Text")
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5)
        Me.GroupBox5.Controls.Add(Me.chkCHECK_11030_11050_11060_PERMANENT_5)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 372)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(560, 104)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(164, 20)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Количество дней"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbCount_CHECK_11030_11050_11060_PERMANENT_5
        '
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5.Location = New System.Drawing.Point(196, 76)
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5.MaxLength = 10
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5.Name = "tbCount_CHECK_11030_11050_11060_PERMANENT_5"
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5.Size = New System.Drawing.Size(358, 20)
        Me.tbCount_CHECK_11030_11050_11060_PERMANENT_5.TabIndex = 21
        '
        'chkCHECK_11030_11050_11060_PERMANENT_5
        '
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.Location = New System.Drawing.Point(8, 10)
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.Name = "chkCHECK_11030_11050_11060_PERMANENT_5"
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.Size = New System.Drawing.Size(546, 64)
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.TabIndex = 13
        Me.chkCHECK_11030_11050_11060_PERMANENT_5.Text = resources.GetString("chkCHECK_11030_11050_11060_PERMANENT_5.Text")
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.tbNameValw_SUM)
        Me.GroupBox4.Controls.Add(Me.cmbVALW_CHECK_LIMIT_SUM)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.tbSUM_CHECK_LIMIT_SUM)
        Me.GroupBox4.Controls.Add(Me.chkCHECK_LIMIT_SUM_3)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(8, 204)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(560, 100)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(164, 20)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Сумма"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameValw_SUM
        '
        Me.tbNameValw_SUM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw_SUM.Location = New System.Drawing.Point(268, 50)
        Me.tbNameValw_SUM.Name = "tbNameValw_SUM"
        Me.tbNameValw_SUM.ReadOnly = True
        Me.tbNameValw_SUM.Size = New System.Drawing.Size(286, 20)
        Me.tbNameValw_SUM.TabIndex = 8
        Me.tbNameValw_SUM.TabStop = False
        '
        'cmbVALW_CHECK_LIMIT_SUM
        '
        Me.cmbVALW_CHECK_LIMIT_SUM.Location = New System.Drawing.Point(196, 50)
        Me.cmbVALW_CHECK_LIMIT_SUM.MaxLength = 3
        Me.cmbVALW_CHECK_LIMIT_SUM.Name = "cmbVALW_CHECK_LIMIT_SUM"
        Me.cmbVALW_CHECK_LIMIT_SUM.Size = New System.Drawing.Size(64, 21)
        Me.cmbVALW_CHECK_LIMIT_SUM.Sorted = True
        Me.cmbVALW_CHECK_LIMIT_SUM.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 21)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Код валюты "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbSUM_CHECK_LIMIT_SUM
        '
        Me.tbSUM_CHECK_LIMIT_SUM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_CHECK_LIMIT_SUM.Location = New System.Drawing.Point(196, 75)
        Me.tbSUM_CHECK_LIMIT_SUM.MaxLength = 20
        Me.tbSUM_CHECK_LIMIT_SUM.Name = "tbSUM_CHECK_LIMIT_SUM"
        Me.tbSUM_CHECK_LIMIT_SUM.Size = New System.Drawing.Size(358, 20)
        Me.tbSUM_CHECK_LIMIT_SUM.TabIndex = 8
        '
        'chkCHECK_LIMIT_SUM_3
        '
        Me.chkCHECK_LIMIT_SUM_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_LIMIT_SUM_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_LIMIT_SUM_3.Location = New System.Drawing.Point(8, 12)
        Me.chkCHECK_LIMIT_SUM_3.Name = "chkCHECK_LIMIT_SUM_3"
        Me.chkCHECK_LIMIT_SUM_3.Size = New System.Drawing.Size(520, 32)
        Me.chkCHECK_LIMIT_SUM_3.TabIndex = 6
        Me.chkCHECK_LIMIT_SUM_3.Text = "Оборот за указанный период по платежам в рамках Клиента Банка равен или превышает заданную сумму в заданной валюте:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkCHECK_NO_EQ_KODS_1)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(8, 40)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(560, 60)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'chkCHECK_NO_EQ_KODS_1
        '
        Me.chkCHECK_NO_EQ_KODS_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_NO_EQ_KODS_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_NO_EQ_KODS_1.Location = New System.Drawing.Point(8, 16)
        Me.chkCHECK_NO_EQ_KODS_1.Name = "chkCHECK_NO_EQ_KODS_1"
        Me.chkCHECK_NO_EQ_KODS_1.Size = New System.Drawing.Size(546, 32)
        Me.chkCHECK_NO_EQ_KODS_1.TabIndex = 0
        Me.chkCHECK_NO_EQ_KODS_1.Text = "Страна банка - получателя (отправителя) платежа не совпадает со страной регистрации получателя (отправителя) платежа"
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Label2)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.tbNameValw)
        Me.GroupBox7.Controls.Add(Me.cmbVALW_CHECK_LIMIT_SUM_PS)
        Me.GroupBox7.Controls.Add(Me.tbSUM_CHECK_LIMIT_SUM_PS)
        Me.GroupBox7.Controls.Add(Me.chkCHECK_LIMIT_SUM_PS_2)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(8, 100)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(560, 104)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(164, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Сумма"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Silver
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(24, 50)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(164, 21)
        Me.Label38.TabIndex = 22
        Me.Label38.Text = "Код валюты "
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbNameValw
        '
        Me.tbNameValw.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbNameValw.Location = New System.Drawing.Point(268, 50)
        Me.tbNameValw.Name = "tbNameValw"
        Me.tbNameValw.ReadOnly = True
        Me.tbNameValw.Size = New System.Drawing.Size(286, 20)
        Me.tbNameValw.TabIndex = 21
        Me.tbNameValw.TabStop = False
        '
        'cmbVALW_CHECK_LIMIT_SUM_PS
        '
        Me.cmbVALW_CHECK_LIMIT_SUM_PS.Location = New System.Drawing.Point(196, 50)
        Me.cmbVALW_CHECK_LIMIT_SUM_PS.MaxLength = 3
        Me.cmbVALW_CHECK_LIMIT_SUM_PS.Name = "cmbVALW_CHECK_LIMIT_SUM_PS"
        Me.cmbVALW_CHECK_LIMIT_SUM_PS.Size = New System.Drawing.Size(64, 21)
        Me.cmbVALW_CHECK_LIMIT_SUM_PS.Sorted = True
        Me.cmbVALW_CHECK_LIMIT_SUM_PS.TabIndex = 3
        '
        'tbSUM_CHECK_LIMIT_SUM_PS
        '
        Me.tbSUM_CHECK_LIMIT_SUM_PS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSUM_CHECK_LIMIT_SUM_PS.Location = New System.Drawing.Point(196, 75)
        Me.tbSUM_CHECK_LIMIT_SUM_PS.MaxLength = 20
        Me.tbSUM_CHECK_LIMIT_SUM_PS.Name = "tbSUM_CHECK_LIMIT_SUM_PS"
        Me.tbSUM_CHECK_LIMIT_SUM_PS.Size = New System.Drawing.Size(358, 20)
        Me.tbSUM_CHECK_LIMIT_SUM_PS.TabIndex = 4
        '
        'chkCHECK_LIMIT_SUM_PS_2
        '
        Me.chkCHECK_LIMIT_SUM_PS_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_LIMIT_SUM_PS_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_LIMIT_SUM_PS_2.Location = New System.Drawing.Point(8, 12)
        Me.chkCHECK_LIMIT_SUM_PS_2.Name = "chkCHECK_LIMIT_SUM_PS_2"
        Me.chkCHECK_LIMIT_SUM_PS_2.Size = New System.Drawing.Size(546, 32)
        Me.chkCHECK_LIMIT_SUM_PS_2.TabIndex = 2
        Me.chkCHECK_LIMIT_SUM_PS_2.Text = "Оборот за указанный период по платежам в рамках ПС равен или превышает заданную сумму в заданной валюте:"
        Me.chkCHECK_LIMIT_SUM_PS_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(0, 10)
        Me.Panel1.Controls.Add(Me.GroupBox12)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 480)
        Me.Panel1.TabIndex = 11
        '
        'GroupBox12
        '
        Me.GroupBox12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox12.Controls.Add(Me.chkCHECK_TERROR_11)
        Me.GroupBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GroupBox12.Location = New System.Drawing.Point(12, 792)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(560, 44)
        Me.GroupBox12.TabIndex = 27
        Me.GroupBox12.TabStop = False
        '
        'chkCHECK_TERROR_11
        '
        Me.chkCHECK_TERROR_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkCHECK_TERROR_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCHECK_TERROR_11.Location = New System.Drawing.Point(8, 16)
        Me.chkCHECK_TERROR_11.Name = "chkCHECK_TERROR_11"
        Me.chkCHECK_TERROR_11.Size = New System.Drawing.Size(512, 25)
        Me.chkCHECK_TERROR_11.TabIndex = 28
        Me.chkCHECK_TERROR_11.Text = "Выявление лиц, причастных к экстремистской деятельности или терроризму"
        '
        'btnTunerKODOP_321P
        '
        Me.btnTunerKODOP_321P.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTunerKODOP_321P.Image = My.Resources.Resources.img_Settings_16x16
        Me.btnTunerKODOP_321P.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTunerKODOP_321P.Location = New System.Drawing.Point(120, 500)
        Me.btnTunerKODOP_321P.Name = "btnTunerKODOP_321P"
        Me.btnTunerKODOP_321P.Size = New System.Drawing.Size(384, 23)
        Me.btnTunerKODOP_321P.TabIndex = 36
        Me.btnTunerKODOP_321P.TabStop = False
        Me.btnTunerKODOP_321P.Text = "Настройка кодов ВО, используемых при расчете оборотов "
        '
        'FrmTuner321P
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BtnExit
        Me.ClientSize = New System.Drawing.Size(614, 540)
        Me.Controls.Add(Me.btnTunerKODOP_321P)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.btnSave)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FrmTuner321P"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "FrmTuner321P"
        Me.Text = "Настройка автоматических рекомендаций (321-П)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents chkCHECK_NO_EQ_KODS_1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnTunerKODOP_321P As System.Windows.Forms.Button
    Friend WithEvents tbNameValw As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbVALW_CHECK_LIMIT_SUM_PS As System.Windows.Forms.ComboBox
    Friend WithEvents tbSUM_CHECK_LIMIT_SUM_PS As System.Windows.Forms.TextBox
    Friend WithEvents chkCHECK_LIMIT_SUM_PS_2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbNameValw_SUM As System.Windows.Forms.TextBox
    Friend WithEvents cmbVALW_CHECK_LIMIT_SUM As System.Windows.Forms.ComboBox
    Friend WithEvents tbSUM_CHECK_LIMIT_SUM As System.Windows.Forms.TextBox
    Friend WithEvents chkCHECK_LIMIT_SUM_3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_3_MONTH_4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_CLIENT_OFFSHORE_8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_PARTNER_OFFSHORE_9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_PARTNER_BANK_OFFSHORE_10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_TERROR_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_13020_12060_7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_11030_11050_11060_6 As System.Windows.Forms.CheckBox
    Friend WithEvents tbCount_CHECK_11030_11050_11060_6 As System.Windows.Forms.TextBox
    Friend WithEvents tbCount_CHECK_11030_11050_11060_PERMANENT_5 As System.Windows.Forms.TextBox
    Friend WithEvents chkCHECK_11030_11050_11060_PERMANENT_5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCHECK_UNDER_CONTROL_12 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
